''' <summary>
''' Builds and persists DataSets: AddDataColumn appends a typed column to a table, LoadXMLdata reads
''' an XML file into a fresh DataSet and reports its table names, and SaveXMLdata writes a DataSet
''' back with its schema. Each function returns True on success and False on any exception. Instead
''' of throwing, it passes the exception text out through the optional ByRef ErrMsg.
''' </summary>
Module modData

    Public Function AddDataColumn(ByRef dt As System.Data.DataTable, _
            ByVal Name As String, ByVal DataType As String, _
            ByVal AllowNull As Boolean, ByVal DefaultValue As Object, _
            Optional ByRef ErrMsg As String = "") As Boolean
        'Return object with generic data table column
        Try
            Dim dc As New System.Data.DataColumn
            ' DataType must be a type name that Type.GetType can resolve, such as System.String;
            ' adding a column whose name already exists in the table throws and is handled in the
            ' Catch.
            dc.DataType = System.Type.GetType(DataType)
            dc.AllowDBNull = AllowNull
            dc.Caption = Name
            dc.ColumnName = Name
            dc.DefaultValue = DefaultValue
            dt.Columns.Add(dc)
            Return (True)
        Catch ex As Exception
            Call LogException(ex, False)
            ErrMsg = ex.Message
            Return (False)
        End Try
    End Function

    Public Function LoadXMLdata(ByVal FileName As String, ByRef ds As System.Data.DataSet, _
            Optional ByRef TableNames() As String = Nothing, _
            Optional ByRef ErrMsg As String = "") As Boolean
        'Load XML destination data into dataset
        Try
            If Not My.Computer.FileSystem.FileExists(FileName) Then
                ' Thrown only to reach the Catch below, so a missing file is reported through
                ' ErrMsg like any other read failure.
                Throw New ApplicationException("XML data file """ & FileName & """ not found!")
            End If
            'Read data from XML file and convert to dataset and datatables
            ds = Nothing
            ' The caller's variable gets a new DataSet rather than having data merged into it;
            ' Auto mode uses an inline schema when one is present, as SaveXMLdata writes, and
            ' infers one otherwise.
            ds = New DataSet()
            ds.ReadXml(FileName, XmlReadMode.Auto)
            'Store table names for external reference
            ReDim TableNames(ds.Tables.Count - 1)
            For i As Integer = 0 To ds.Tables.Count - 1
                TableNames(i) = ds.Tables(i).TableName
            Next i

            'Return success
            Return True
        Catch ex As Exception
            ErrMsg = ex.Message
            Return False
        End Try
    End Function


    Public Function SaveXMLdata(ByVal FileName As String, ByRef ds As System.Data.DataSet, _
            Optional ByRef ErrMsg As String = "") As Boolean
        'Save XML destination data
        Try
            If My.Computer.FileSystem.FileExists(FileName) Then
                ' The old file is removed before writing, so if WriteXml then fails the previous
                ' data is no longer on disk.
                My.Computer.FileSystem.DeleteFile(FileName)
            End If
            ds.WriteXml(FileName, XmlWriteMode.WriteSchema)
            Return True
        Catch ex As Exception
            ErrMsg = "Error saving destination data to XML file """ & FileName & _
                ":  " & ex.Message
            Return False
        End Try
    End Function

End Module
