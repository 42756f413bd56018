''' <summary>
''' Keeps settings in an XML file as a DataSet, where each category is a table whose row 0 holds the
''' values and each field is a typed column. The constructor creates an empty file if none exists,
''' then loads it with its schema and remembers the path for saves. GetSettings returns the field
''' from row 0, first calling WriteSettings to create a missing table or column with the default
''' value. WriteSettings adds the table, column or first row as needed, sets row 0, and rewrites the
''' whole file with schema on every call. DeleteSettings removes an existing column and saves.
''' </summary>
Public Class modXMLManager
    Private DS As New DataSet
    Private mXmlFile As String

    Public Function GetSettings(ByVal Category As String, ByVal Field As String, ByVal DefaultValue As Object, ByVal xDataType As Type) As Object
        If (DS.Tables.Contains(Category) = False) Then
            WriteSettings(Category, Field, DefaultValue, xDataType)
        End If

        If Not DS.Tables(Category).Columns.Contains(Field) Then
            WriteSettings(Category, Field, DefaultValue, xDataType)
        End If

        Return DS.Tables(Category).Rows(0)(Field)
    End Function
    Public Function DeleteSettings(ByVal Category As String, ByVal Field As String) As Boolean
        If (DS.Tables.Contains(Category) = False) Then

        Else
            If Not DS.Tables(Category).Columns.Contains(Field) Then
            Else
                DS.Tables(Category).Columns.Remove(Field)
                DS.WriteXml(mXmlFile, XmlWriteMode.WriteSchema)
            End If
        End If
    End Function
    Public Function WriteSettings(ByVal Category As String, ByVal Field As String, ByVal Value As Object, ByVal xDataType As Type) As Boolean
        If (DS.Tables.Contains(Category) = False) Then
            DS.Tables.Add(Category)
        End If
        If Not DS.Tables(Category).Columns.Contains(Field) Then
            DS.Tables(Category).Columns.Add(Field, xDataType)
        End If
        If (DS.Tables(Category).Rows.Count = 0) Then
            Dim newRow As DataRow = DS.Tables(Category).NewRow()
            newRow.BeginEdit()
            newRow(Field) = Value
            newRow.EndEdit()
            DS.Tables(Category).Rows.Add(newRow)
        Else
            DS.Tables(Category).Rows(0)(Field) = Value
        End If
        DS.WriteXml(mXmlFile, XmlWriteMode.WriteSchema)
    End Function
    Public Sub New(ByVal XmlFile As String)
        If Dir(XmlFile) = "" Then
            DS.WriteXml(XmlFile, XmlWriteMode.WriteSchema)
        End If
        mXmlFile = XmlFile
        DS.ReadXml(XmlFile, XmlReadMode.ReadSchema)
    End Sub

End Class
