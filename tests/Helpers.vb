Imports Easyintimer
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True, MaxParallelThreads:=1)>

''' <summary>
''' Base of every test class: each test starts with the shipped setting.ini and remind.eit beside
''' the program, and new default forms.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly RemindFile As String = IO.Path.Combine(Application.StartupPath, "remind.eit")
    Protected ReadOnly SettingFile As String = IO.Path.Combine(Application.StartupPath, "setting.ini")

    ''' <summary>
    ''' The texts of the message boxes shown during the test; each is closed as soon as it shows.
    ''' </summary>
    Protected ReadOnly Messages As New Collections.Generic.List(Of String)
    Private WithEvents Closer As New Timer With {.Interval = 50, .Enabled = True}
    ''' <summary>
    ''' The path a file dialog is answered with.
    ''' </summary>
    Protected DialogPath As String

    Private Sub Closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Closer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If f.GetType.Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.Close()
            ElseIf f.GetType.Name = "DialogForm" Then
                Dim all As New Collections.Generic.List(Of Windows.Forms.Control) From {f}
                For i As Integer = 0 To Integer.MaxValue
                    If i = all.Count Then Exit For
                    all.AddRange(all(i).Controls.Cast(Of Windows.Forms.Control))
                Next
                all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = DialogPath
                f.AcceptButton.PerformClick()
            End If
        Next
    End Sub

    Protected Sub New()
        ' The values a fresh start of the program has.
        istipsLvwChoose = True
        isnew = False
        File.WriteAllText(SettingFile, "[Options]" & vbLf & "Autostart=0" & vbLf & "oldtips=0" & vbLf & "TipStartPosition=1" & vbLf)
        File.Copy(IO.Path.Combine(Application.StartupPath, "shipped", "remind.eit"), RemindFile, True)
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Closer.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            f.Dispose()
        Next
        Easyintimer.My.MyProject.Forms.Frmmain = Nothing
        Easyintimer.My.MyProject.Forms.Frmset = Nothing
        Easyintimer.My.MyProject.Forms.FrmCalendar = Nothing
    End Sub

    Protected ReadOnly Property Main As Frmmain
        Get
            Return Easyintimer.My.MyProject.Forms.Frmmain
        End Get
    End Property

    Protected ReadOnly Property Setform As Frmset
        Get
            Return Easyintimer.My.MyProject.Forms.Frmset
        End Get
    End Property

    ''' <summary>
    ''' Writes remind.eit: the "|"-separated key=value lines of each [tipsK] section, K counting
    ''' from 1.
    ''' </summary>
    Protected Sub WriteRemind(ByVal ParamArray items As String())
        Dim text As String = "[tipstotal]" & vbLf & "total=" & items.Length & vbLf
        For i As Integer = 0 To items.Length - 1
            text &= "[tips" & (i + 1) & "]" & vbLf & System.Text.RegularExpressions.Regex.Replace(items(i), "\|(?=\w+=)", vbLf) & vbLf
        Next
        File.WriteAllText(RemindFile, text)
    End Sub

    ''' <summary>
    ''' Opens the main window as the program does at start (Frmmain_Load).
    ''' </summary>
    Protected Sub StartProgram()
        Main.Show()
        Application.DoEvents()
    End Sub

    Protected Function Ini(ByVal section As String, ByVal key As String, Optional ByVal file As String = Nothing) As String
        Return base.GetINI(section, key, "", If(file, RemindFile))
    End Function

    Protected Function Rows(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(1).Text & "|" & r.SubItems(2).Text & "|" & r.SubItems(3).Text).ToArray
    End Function
End Class
