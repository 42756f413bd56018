Imports System.Xml
Imports System.IO
Module modMain

    Public CurrentGroup As String
    ''' <summary>
    ''' Both managers are built when the module first initializes, each loading or creating its file
    ''' relative to the current directory.
    ''' </summary>
    Public XMLSettings As New modXMLManager("SPSettings.xml")
    Public XMLKey As New modXMLManager("SPKey.xml")
    ''' <summary>
    ''' Key for decrypting the stored settings and activation key; because it appends the revision
    ''' number, the key changes whenever the revision changes.
    ''' </summary>
    Public CheckPassString As String = "@SimplePasswords@" & My.Application.Info.Version.Revision
    Public MasterPass As String = ""
    Public OpacityLevel As Double = 1

    Public AOT As Boolean = False
    Public Function GetMasterPass() As String
        Dim rPass As String = ""
        ' In VB a string compared with Nothing also matches an empty string, so an empty
        ' decryption result also leaves rPass as "".
        If DecryptTripleDES(XMLSettings.GetSettings("MasterPass", "MasterPass", "", GetType(String)), CheckPassString) <> Nothing Then
            rPass = DecryptTripleDES(XMLSettings.GetSettings("MasterPass", "MasterPass", "", GetType(String)), CheckPassString)
        End If
        Return rPass
    End Function

    Public Function getCursor() As Point
        Return Cursor.Position
    End Function

    ''' <summary>
    ''' Clears every TextBox on the form, however deeply nested; the Boolean result is not assigned.
    ''' </summary>
    Public Function ClearTxtBox(ByRef frm As Form) As Boolean
        ClearBoxes(frm)
    End Function

    ''' <summary>
    ''' Recurses into any control with children, so text boxes inside panels or group boxes are
    ''' reached too.
    ''' </summary>
    Private Sub ClearBoxes(ByVal actl As Control)
        For Each Temp As Control In actl.Controls
            If TypeOf (Temp) Is TextBox Then Temp.Text = ""
            If Temp.HasChildren Then ClearBoxes(Temp)
        Next
    End Sub

    ''' <summary>
    ''' Shows frmcMsgBox modally and returns the button the user chose; an empty Title falls back to
    ''' the application title.
    ''' </summary>
    Public Function cMsgBox(ByVal Prompt As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As String = "", Optional ByVal LinkClick As String = "") As MsgBoxResult
        Dim msgForm As New frmcMsgBox
        msgForm.Prompt = Prompt
        msgForm.Buttons = Buttons
        If Title = "" Then Title = My.Application.Info.Title
        msgForm.Link = LinkClick
        msgForm.Title = Title
        msgForm.ShowDialog()
        ' Result is read before Dispose so the user's answer is kept after the form is released.
        Dim RetValue As MsgBoxResult = msgForm.Result
        msgForm.Dispose()
        Return RetValue
    End Function

    Public Sub ApplyColors(ByRef frm As Form)
        Try
            ColorBoxes(frm)
        Catch ex As Exception
            cMsgBox(ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub
    Private Sub ColorBoxes(ByVal actl As Control)
        For Each Temp As Control In actl.Controls
            ' TextBox, ComboBox and RichTextBox controls at any depth get NSBC as their back
            ' colour; other controls keep theirs.
            If TypeOf (Temp) Is TextBox Or TypeOf (Temp) Is ComboBox Or TypeOf (Temp) Is RichTextBox Then Temp.BackColor = NSBC
            If Temp.HasChildren Then ColorBoxes(Temp)
        Next
    End Sub

    Public Sub RunInBrowser(ByVal link As String)
        Try
            Dim start As New ProcessStartInfo(link)
            ' On Unix the link is handed to xdg-open, quoted; elsewhere the link itself is started
            ' through the shell so the system's default handler opens it.
            If Environment.OSVersion.Platform = PlatformID.Unix Then start = New ProcessStartInfo("xdg-open", """" & link & """")
            start.UseShellExecute = True
            System.Diagnostics.Process.Start(start)
        Catch ex As Exception
            ' Any failure to start, for any reason, is reported to the user as an invalid link.
            cMsgBox("Not a valid link!")
        End Try
    End Sub
    
    ''' <summary>
    ''' Reads the schema first, then the data with inline schema ignored. A file with no root
    ''' element or a missing file gives Nothing, and any other XML error is rethrown.
    ''' </summary>
    Public Function ReadXMLFile(ByVal Path As String) As DataSet
        Dim TempSet As New Data.DataSet
        Try
            TempSet.ReadXmlSchema(Path)
            TempSet.ReadXml(Path, XmlReadMode.IgnoreSchema)
        Catch ex As XmlException
            If ex.Message = "Root element is missing." Then
                Return Nothing
            End If
            Throw
        Catch ex As FileNotFoundException
            Return Nothing
        End Try
        Return TempSet
    End Function

    Public Function ChangeMasterPass(ByVal OldPass As String, ByVal NewPass As String) As Boolean
        Try
            ' If the file is missing or empty, ReadXMLFile returns Nothing and the Tables access
            ' throws, which ends in the catch below returning False.
            Dim TempSet As DataSet = ReadXMLFile("SPData.xml")
            Dim TempTable As DataTable = TempSet.Tables("Passes")
            If Not IsNothing(TempTable) Then
                ' Missing columns are added so the Item lookups below cannot fail; new columns
                ' hold DBNull, whose ToString is "".
                If Not TempTable.Columns.Contains("Description") Then
                    TempTable.Columns.Add("Description")
                End If
                If Not TempTable.Columns.Contains("User") Then
                    TempTable.Columns.Add("User")
                End If
                If Not TempTable.Columns.Contains("Password") Then
                    TempTable.Columns.Add("Password")
                End If
                If Not TempTable.Columns.Contains("Group") Then
                    TempTable.Columns.Add("Group")
                End If
                If Not TempTable.Columns.Contains("Notes") Then
                    TempTable.Columns.Add("Notes")
                End If
                
                ' Only rows whose Description decrypts under OldPass to a non-empty value are
                ' converted; each of their five fields is decrypted with OldPass and re-encrypted
                ' with NewPass, and other rows are written back unchanged.
                For i As Integer = 0 To TempTable.Rows.Count - 1
                    If modEncryption.DecryptTripleDES(TempTable.Rows(i).Item("Description").ToString, OldPass) <> Nothing Then

                        TempTable.Rows(i).Item("Description") = modEncryption.EncryptTripleDES(modEncryption.DecryptTripleDES(TempTable.Rows(i).Item("Description").ToString, OldPass), NewPass)
                        TempTable.Rows(i).Item("User") = modEncryption.EncryptTripleDES(modEncryption.DecryptTripleDES(TempTable.Rows(i).Item("User").ToString, OldPass), NewPass)
                        TempTable.Rows(i).Item("Password") = modEncryption.EncryptTripleDES(modEncryption.DecryptTripleDES(TempTable.Rows(i).Item("Password").ToString, OldPass), NewPass)
                        TempTable.Rows(i).Item("Group") = modEncryption.EncryptTripleDES(modEncryption.DecryptTripleDES(TempTable.Rows(i).Item("Group").ToString, OldPass), NewPass)
                        TempTable.Rows(i).Item("Notes") = modEncryption.EncryptTripleDES(modEncryption.DecryptTripleDES(TempTable.Rows(i).Item("Notes").ToString, OldPass), NewPass)
                    End If
                Next
                ' Only the Passes table is written, replacing the whole content of SPData.xml.
                TempTable.WriteXml("SPData.xml")
                Return True
            Else
                ' Reached when the data file has no Passes table.
                cMsgBox("No entries found with input password!")
                Return False
            End If
        Catch ex As Exception
            cMsgBox(ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

End Module
