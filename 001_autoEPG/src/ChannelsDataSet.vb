Imports System.ComponentModel

''' <summary>
''' The channels database: table CH holds one row a channel, as chGridd shows it (No, Channel,
''' Channel ID, HDTV, logo, CAT).
''' </summary>
Partial Public Class ChannelsDataSet
    Inherits DataSet

    ''' <summary>
    ''' CH is created once in the constructor and added to Tables, so the data set always holds this
    ''' one table instance.
    ''' </summary>
    Public ReadOnly Property CH As CHDataTable

    Public Sub New()
        DataSetName = "ChannelsDataSet"
        CH = New CHDataTable()
        Tables.Add(CH)
    End Sub

    Public Class CHDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("CH")
            ' No numbers itself as rows are added and is the only key column, so a row repeating
            ' an existing No breaks the key constraint.
            Dim no As DataColumn = Columns.Add("No", GetType(Integer))
            no.AutoIncrement = True
            PrimaryKey = New DataColumn() {no}
            ' Each text column defaults to "" and HDTV defaults to False, so a new row holds
            ' values instead of DBNull.
            Columns.Add("Channel", GetType(String)).DefaultValue = ""
            Columns.Add("Channel ID", GetType(String)).DefaultValue = ""
            Columns.Add("HDTV", GetType(Boolean)).DefaultValue = False
            Columns.Add("logo", GetType(String)).DefaultValue = ""
            Columns.Add("CAT", GetType(String)).DefaultValue = ""
        End Sub
    End Class
End Class

Namespace ChannelsDataSetTableAdapters
    ''' <summary>Reads and writes table CH of the database that My.Settings.ChannelsConnectionString names.</summary>
    Public Class CHTableAdapter
        Inherits Component

        ''' <summary>
        ''' When this is True, which is the default, Fill empties the table first, so the read
        ''' replaces rows instead of adding to them.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True

        ''' <summary>
        ''' Each call makes a new AccessDatabase, so the connection string is read from settings on
        ''' every Fill and Update.
        ''' </summary>
        Private Function Database() As AceOleDb.AccessDatabase
            Return New AceOleDb.AccessDatabase(My.Settings.ChannelsConnectionString)
        End Function

        Public Function Fill(ByVal dataTable As ChannelsDataSet.CHDataTable) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            Return Database().Read(dataTable)
        End Function

        Public Function Update(ByVal dataTable As ChannelsDataSet.CHDataTable) As Integer
            Return Database().Write(dataTable)
        End Function
    End Class
End Namespace
