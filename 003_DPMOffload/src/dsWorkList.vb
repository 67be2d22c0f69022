''' <summary>
''' The work list of the files on the DPM recorder, as frmSelectFiles shows it. DpmController's
''' GetDpmDatagrid fills one row per recording; the names are the grid's DataPropertyNames.
''' </summary>
Partial Public Class dsWorkList
    Inherits DataSet

    Public Sub New()
        DataSetName = "dsWorkList"
        Tables.Add(New dtWorkListDataTable())
    End Sub

    Public ReadOnly Property dtWorkList As dtWorkListDataTable
        Get
            Return CType(Tables("dtWorkList"), dtWorkListDataTable)
        End Get
    End Property

    Partial Public Class dtWorkListDataTable
        Inherits DataTable

        Public Sub New()
            TableName = "dtWorkList"
            For Each name As String In {"FileName", "Author", "DictationLength", "FileType"}
                Columns.Add(name, GetType(String))
            Next
            Columns.Add("FileNumber", GetType(Integer))
            Columns.Add("Priority", GetType(Integer))
            Columns.Add("RecordingStartDate", GetType(String))
            Columns.Add("RecordingEndDate", GetType(String))
            Columns.Add("InstructionFile", GetType(Boolean))
            Columns.Add("EOL", GetType(Boolean))
            Columns.Add("CompressionMode", GetType(String))
            Columns.Add("BarCode", GetType(String))
            ' Hidden in the grid: frmSelectFiles reads the chosen files' paths from it.
            Columns.Add("FullPath", GetType(String))
        End Sub
    End Class

End Class
