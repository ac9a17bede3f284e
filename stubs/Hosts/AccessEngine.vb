' Stand-in for the Access database engine (Microsoft.ACE.OLEDB), which can't be had here. It keeps
' one table in the database file that a connection string's Data Source names: a header line with
' the column names, then one line a row, the values separated by tabs.
Imports System.Data
Imports System.IO
Imports System.Text

Namespace AceOleDb
    Public Class AccessDatabase
        Private Const NullValue As String = "\N"

        Public ReadOnly Property FilePath As String

        ''' <summary>Takes the Data Source of the connection string; |DataDirectory| is the program's folder unless the AppDomain names another.</summary>
        Public Sub New(connectionString As String)
            Dim builder As New Common.DbConnectionStringBuilder() With {.ConnectionString = connectionString}
            Dim source As String = CStr(builder("Data Source"))
            Dim dataDirectory As String = If(TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String), AppDomain.CurrentDomain.BaseDirectory)
            source = source.Replace("|DataDirectory|", dataDirectory.TrimEnd("\"c, "/"c) & "\")
            FilePath = source.Replace("\"c, Path.DirectorySeparatorChar)
        End Sub

        ''' <summary>Adds the stored rows to the table; returns their count.</summary>
        Public Function Read(table As DataTable) As Integer
            Dim lines As String() = File.ReadAllLines(FilePath, Encoding.UTF8)
            If lines.Length = 0 Then Return 0
            Dim names As String() = lines(0).Split(ControlChars.Tab)
            For Each line As String In lines.Skip(1)
                Dim values As String() = line.Split(ControlChars.Tab)
                Dim row As DataRow = table.NewRow()
                For i As Integer = 0 To Math.Min(names.Length, values.Length) - 1
                    Dim column As DataColumn = table.Columns(names(i))
                    If column IsNot Nothing Then row(column) = FromText(values(i), column.DataType)
                Next
                table.Rows.Add(row)
            Next
            table.AcceptChanges()
            Return lines.Length - 1
        End Function

        ''' <summary>Stores every row that is not deleted; returns the count of rows that had changed.</summary>
        Public Function Write(table As DataTable) As Integer
            Dim changed As Integer = table.Rows.Cast(Of DataRow)().Count(Function(r) r.RowState <> DataRowState.Unchanged)
            Dim text As New StringBuilder()
            text.AppendLine(String.Join(ControlChars.Tab, table.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName)))
            For Each row As DataRow In table.Rows
                If row.RowState = DataRowState.Deleted Then Continue For
                text.AppendLine(String.Join(ControlChars.Tab, row.ItemArray.Select(AddressOf ToText)))
            Next
            File.WriteAllText(FilePath, text.ToString(), Encoding.UTF8)
            table.AcceptChanges()
            Return changed
        End Function

        Private Shared Function ToText(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return NullValue
            Return Convert.ToString(value, Globalization.CultureInfo.InvariantCulture).Replace("\", "\\").Replace(ControlChars.Tab, "\t").Replace(vbCr, "\r").Replace(vbLf, "\n")
        End Function

        Private Shared Function FromText(text As String, type As Type) As Object
            If text = NullValue Then Return DBNull.Value
            Dim plain As New StringBuilder()
            For i As Integer = 0 To text.Length - 1
                If text(i) = "\"c AndAlso i + 1 < text.Length Then
                    i += 1
                    plain.Append(Unescape(text(i)))
                Else
                    plain.Append(text(i))
                End If
            Next
            Return Convert.ChangeType(plain.ToString(), type, Globalization.CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Unescape(escaped As Char) As Char
            Select Case escaped
                Case "t"c : Return ControlChars.Tab
                Case "r"c : Return ControlChars.Cr
                Case "n"c : Return ControlChars.Lf
                Case Else : Return escaped
            End Select
        End Function
    End Class
End Namespace
