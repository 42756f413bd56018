Imports System.Globalization
Module modActivation
    Public Function KeyValidFor() As Integer
        Try
            Dim ci As New CultureInfo("hr-HR")
            ' The stored key is decrypted with CheckPassString; if decryption gives Nothing, there
            ' is no usable activation and the result is -1.
            If IsNothing(DecryptTripleDES(XMLKey.GetSettings("Program", "Key", "", GetType(String)), CheckPassString)) Then
                Return -1
            End If
            ' The decrypted text is parsed as a date using the hr-HR culture's date conventions,
            ' so the day and month order follows that culture.
            Dim ActivationDate As Date = Date.Parse(DecryptTripleDES(XMLKey.GetSettings("Program", "Key", "", GetType(String)), CheckPassString), ci)
            Dim newdate as Date
            If IsDate(ActivationDate) Then
                newdate = ActivationDate
            Else
                Return -1
            End If
            ' DateDiff counts whole days from now to the activation date, truncated. A date 10
            ' whole days ahead returns 10, while today or any past date returns -1.
            If DateDiff(DateInterval.Day, Now, newdate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 0 Then
                Return -1
            Else

                Return CInt(DateDiff(DateInterval.Day, Now, newdate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
            End If
        Catch ex As Exception
            ' Any failure, such as a key that cannot be parsed as a date, is shown to the user and
            ' treated as not activated.
            cMsgBox(ex.Message & vbNewLine & ex.StackTrace)
            Return -1
        End Try
    End Function
End Module
