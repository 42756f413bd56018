Imports System.IO
Imports System.Reflection
Imports SimplePasswords

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts the program afresh in its own empty working directory, where it reads and
''' writes its files, and answers the program's modal forms itself.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly WorkDir As String = Path.Combine(Path.GetTempPath(), "SPTest" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Answers As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly Answered As New List(Of Form)
    ''' <summary>Modal forms no answer waited for; they are closed so the test fails and does not hang.</summary>
    Private ReadOnly Unexpected As New List(Of String)
    Private WithEvents Watch As New Timer With {.Interval = 20, .Enabled = True}

    Public Sub New()
        Directory.CreateDirectory(WorkDir)
        Directory.SetCurrentDirectory(WorkDir)
        ResetProgram()
    End Sub

    ''' <summary>The state a new run of the program begins with.</summary>
    Private Sub ResetProgram()
        XMLSettings = New modXMLManager("SPSettings.xml")
        XMLKey = New modXMLManager("SPKey.xml")
        MasterPass = ""
    End Sub

    ''' <summary>The main form: the default instance the program starts with.</summary>
    Protected ReadOnly Property Main As frmMain
        Get
            Return SimplePasswords.My.MyProject.Forms.frmMain
        End Get
    End Property

    ''' <summary>Shows the main form as the program does at start.</summary>
    Protected Function Start() As frmMain
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>Closes the program as a user does and starts it again in the same directory.</summary>
    Protected Function Restart() As frmMain
        Main.Close()
        ResetProgram()
        Return Start()
    End Function

    ''' <summary>Queues the answer to the next modal form, which must be a T.</summary>
    Protected Sub WhenShown(Of T As Form)(ByVal answer As Action(Of T))
        Answers.Enqueue(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) answer(CType(f, T))))
    End Sub

    ''' <summary>Queues a click on the Yes/Accept (True) or No/Cancel (False) button of the next message box.</summary>
    Protected Sub AnswerBox(ByVal yes As Boolean, Optional ByVal seen As List(Of String) = Nothing)
        WhenShown(Of frmcMsgBox)(Sub(box)
                                     If seen IsNot Nothing Then seen.Add(box.Text & "|" & box.txtMessage.Text)
                                     If yes Then box.btnOK.PerformClick() Else box.btnCancel.PerformClick()
                                 End Sub)
    End Sub

    Private Sub Watch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Watch.Tick
        Answered.RemoveAll(Function(f) Not f.Visible)
        Dim shown As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not Answered.Contains(f))
        If shown Is Nothing Then Exit Sub
        Answered.Add(shown)
        If Answers.Count > 0 AndAlso Answers.Peek().Key.IsInstanceOfType(shown) Then
            Dim answer As Action(Of Form) = Answers.Dequeue().Value
            shown.BeginInvoke(Sub() answer(shown))
        Else
            Unexpected.Add(shown.GetType().Name & ": " & shown.Text & " " & If(TryCast(shown, frmcMsgBox)?.txtMessage.Text, ""))
            shown.Close()
        End If
    End Sub

    ''' <summary>Raises a protected event method of a control, as the user's key or mouse would.</summary>
    Protected Shared Sub Raise(ByVal ctl As Object, ByVal method As String, ByVal args As EventArgs)
        ctl.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing).Invoke(ctl, {args})
    End Sub

    ''' <summary>Clicks an entry's description with the given button, through the grid's own mouse path.</summary>
    Protected Sub ClickDescription(ByVal row As Integer, ByVal button As MouseButtons)
        Dim cell As Rectangle = Main.DGrid1.GetCellDisplayRectangle(Main.DGrid1.Columns("Description").Index, row, False)
        Dim args As New MouseEventArgs(button, 1, cell.X + 5, cell.Y + 5, 0)
        For Each method As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            Raise(Main.DGrid1, method, args)
        Next
    End Sub

    ''' <summary>Waits up to five seconds for what another process does.</summary>
    Protected Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim waited As Integer = 0
        While Not done() AndAlso waited < 5000
            Threading.Thread.Sleep(50)
            waited += 50
        End While
    End Sub

    ''' <summary>Sets the master password through frmMain's Master pass button.</summary>
    Protected Sub SetMasterPass(ByVal pass As String, Optional ByVal save As Boolean = False)
        WhenShown(Of frmPass)(Sub(f)
                                  f.txtPass1.Text = pass
                                  f.txtPass2.Text = pass
                                  f.cbSavePass.Checked = save
                                  f.TSbtnAccept.PerformClick()
                              End Sub)
        Main.TSbtnMasterPass.PerformClick()
    End Sub

    ''' <summary>Adds an entry through frmNewEntry, opened by Add new or by the given menu item.</summary>
    Protected Sub AddEntry(ByVal description As String, ByVal user As String, ByVal pass As String, ByVal group As String, Optional ByVal notes As String = "", Optional ByVal opener As ToolStripItem = Nothing)
        WhenShown(Of frmNewEntry)(Sub(f)
                                      f.txtDescription.Text = description
                                      f.txtUser.Text = user
                                      f.txtPass.Text = pass
                                      f.cboGroups.Text = group
                                      f.txtNotes.Text = notes
                                      f.TSbtnAdd.PerformClick()
                                  End Sub)
        Dim button As ToolStripItem = If(opener, Main.TSbtnAdd)
        button.PerformClick()
    End Sub

    ''' <summary>Each entry of SPData.xml as the password reads it: description, user, password, notes, group.</summary>
    Protected Shared Function ReadEntries(ByVal pass As String) As List(Of String())
        Return ReadXMLFile("SPData.xml").Tables("Passes").Rows.Cast(Of DataRow)().Select(Function(r) {"Description", "User", "Password", "Notes", "Group"}.Select(Function(c) DecryptTripleDES(r(c).ToString(), pass)).ToArray()).ToList()
    End Function

    ''' <summary>The grid's rows as shown: description, group, user, password.</summary>
    Protected Function GridRows() As List(Of String)
        Return Main.DGrid1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells("Description").Value, r.Cells("Group").Value, r.Cells("User").Value, r.Cells("Password").Value)).ToList()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Watch.Dispose()
        SimplePasswords.My.MyProject.Forms.frmMain = Nothing
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(WorkDir, True)
        Assert.Empty(Unexpected)
        Assert.Empty(Answers)
    End Sub

End Class
