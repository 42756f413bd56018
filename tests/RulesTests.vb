Imports System.IO

''' <summary>
''' Exercises the program's shared helpers directly, without opening any form: TripleDES value
''' encryption, the XML settings manager and the XML file reader.
''' </summary>
Public Class RulesTests
    Inherits ProgramTest

    <Fact>
    Public Sub ValueDecryptsOnlyUnderItsPassword()
        Dim secret As String = EncryptTripleDES("pw1", "s3cret")
        Assert.NotEqual("pw1", secret)
        Assert.Equal("pw1", DecryptTripleDES(secret, "s3cret"))
        ' A wrong password, or input that is not base-64, gives Nothing rather than an exception.
        Assert.Null(DecryptTripleDES(secret, "other"))
        Assert.Null(DecryptTripleDES("not base-64!", "s3cret"))
    End Sub

    <Fact>
    Public Sub SettingsWriteMissingDefaultsKeepValuesAndDelete()
        Dim settings As New modXMLManager("SPSettings.xml")
        Assert.Equal("d1", settings.GetSettings("Program", "One", "d1", GetType(String)))
        Assert.Equal("d2", settings.GetSettings("Program", "Two", "d2", GetType(String)))
        ' A fresh manager on the same file still sees d1, so GetSettings wrote the missing default
        ' to disk.
        Assert.Equal("d1", New modXMLManager("SPSettings.xml").GetSettings("Program", "One", "other", GetType(String)))

        settings.WriteSettings("Program", "Two", "v2", GetType(String))
        Assert.Equal("v2", settings.GetSettings("Program", "Two", "d2", GetType(String)))
        Assert.Equal("v2", New modXMLManager("SPSettings.xml").GetSettings("Program", "Two", "d2", GetType(String)))

        settings.DeleteSettings("Program", "Two")
        ' After the delete the key is missing again, so the new default d3 comes back while One
        ' keeps its value.
        Assert.Equal("d3", New modXMLManager("SPSettings.xml").GetSettings("Program", "Two", "d3", GetType(String)))
        Assert.Equal("d1", New modXMLManager("SPSettings.xml").GetSettings("Program", "One", "other", GetType(String)))
    End Sub

    <Fact>
    Public Sub ReadingAMissingOrEmptyFileGivesNothingAndADamagedOneFails()
        ' A missing file and an empty one both read as Nothing; only malformed XML throws.
        Assert.Null(ReadXMLFile("SPData.xml"))
        File.WriteAllText("SPData.xml", "")
        Assert.Null(ReadXMLFile("SPData.xml"))
        File.WriteAllText("SPData.xml", "<DocumentElement><Passes><Description>")
        Assert.Throws(Of Xml.XmlException)(Function() ReadXMLFile("SPData.xml"))
    End Sub

End Class
