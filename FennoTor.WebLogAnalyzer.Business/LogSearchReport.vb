#Region " Imports "

Imports FennoTor.WebLogAnalyzer.Types

Imports System.Text
Imports FennoTor.Foundation.Text

#End Region

''' <summary>
''' Each row is a String array whose positions match the indexes of _columns. A row only grows
''' to the highest column it sets, so rows added before a column appeared are shorter than the
''' header.
''' </summary>
Public Class LogSearchReport

#Region " Private Fields "

    Private _rows As ArrayList
    Private _columns As ArrayList

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Creates a new instance of the LogSearchReport class.
    ''' </summary>
    ''' <remarks>Sets up the columns that will always be in the report. This is done first in an attempt to put the main columns as the first
    ''' thing you see, so you don't have to go so far right to see them.</remarks>
    ''' <history>
    ''' 	11/19/2003	Created
    ''' </history>
    Public Sub New()

        ' Every column name in _columns is unique, ignoring case, and its position is the
        ' array index used in every row.
        _rows = New ArrayList
        _columns = New ArrayList

        ' Set up the columns that will always be in the report. Try to put more important ones first.
        Call GetColumnIndex("Date/Time", True)
        ' These calls reserve indexes 0, 1 and 2, which is why AddWebLogEntry can start each
        ' row with three elements.
        Call GetColumnIndex("URI", True)
        Call GetColumnIndex("Method", True)

    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Adds a row for each entry that is passed.
    ''' </summary>
    ''' <param name="Entry">The WebLogEntry to add to the report.</param>
    ''' <history>
    '''     11/20/2003    Created
    ''' </history>
    Public Sub AddWebLogEntry(ByVal Entry As WebLogEntry)

        ' This sizes the row to three elements for indexes 0 to 2. Any optional column at
        ' index 3 or above grows the array inside AddDataValue.
        Dim DataRow(2) As String

        ' Add base columns
        Call AddDataValue(DataRow, "Date/Time", Entry.EntryDate.ToString)
        Call AddDataValue(DataRow, "URI", Entry.UriStem)
        Call AddDataValue(DataRow, "Method", Entry.Method.ToString)

        If Not Entry.Status.Equals(999) Then
            Call AddDataValue(DataRow, "Status", Entry.Status.FormattedValue)
        End If

        If Not Entry.SubStatus Is Nothing Then
            Call AddDataValue(DataRow, "Sub-Status", Entry.SubStatus)
        End If

        If Not IsEmptyString(Entry.AuthenticatedUserName) Then
            Call AddDataValue(DataRow, "Authenticated User Name", Entry.AuthenticatedUserName)
        End If

        If Not IsEmptyString(Entry.BrowserTypeVersion) Then
            Call AddDataValue(DataRow, "Browser Type/Version", Entry.BrowserTypeVersion)
        End If

        If Not Entry.ClientIPAddress Is Nothing Then
            Call AddDataValue(DataRow, "Client IP Address", Entry.ClientIPAddress.Address)
        End If

        If Not IsEmptyString(Entry.Host) Then
            Call AddDataValue(DataRow, "Host Name", Entry.Host)
        End If

        If Not Entry.HttpVersion Is Nothing Then
            Call AddDataValue(DataRow, "HTTP Version", Entry.HttpVersion)
        End If

        If Not IsEmptyString(Entry.OperatingSystem) Then
            Call AddDataValue(DataRow, "Operating System", Entry.OperatingSystem)
        End If

        If Not IsEmptyString(Entry.Referrer) Then
            Call AddDataValue(DataRow, "Referrer", Entry.Referrer)
        End If

        If Not IsEmptyString(Entry.ServerComputerName) Then
            Call AddDataValue(DataRow, "Server Computer Name", Entry.ServerComputerName)
        End If

        If Not Entry.ServerIPAddress Is Nothing Then
            Call AddDataValue(DataRow, "Server IP Address", Entry.ServerIPAddress.Address)
        End If

        If Not IsEmptyString(Entry.ServerPort) Then
            Call AddDataValue(DataRow, "Server Port", Entry.ServerPort)
        End If

        If Not IsEmptyString(Entry.ServerSiteName) Then
            Call AddDataValue(DataRow, "Server Site Name", Entry.ServerSiteName)
        End If

        ' Zero or negative counts leave the cell empty rather than writing 0.
        If Entry.ClientToServerBytes > 0 Then
            Call AddDataValue(DataRow, "Client->Server Bytes", Entry.ClientToServerBytes.ToString)
        End If

        If Entry.SourceClientBytes > 0 Then
            Call AddDataValue(DataRow, "Server->Client Bytes", Entry.SourceClientBytes.ToString)
        End If

        If Entry.TimeTaken > 0 Then
            Call AddDataValue(DataRow, "Time Taken", Entry.TimeTaken.ToString)
        End If

        ' Parameter and cookie columns get the key as part of the column name, so each
        ' distinct key becomes its own column in first-seen order.
        Call AddQueryParms(DataRow, Entry)

        Call AddCookieParms(DataRow, Entry)

        _rows.Add(DataRow)

    End Sub

    ''' <summary>
    ''' DataRow is ByRef because AddDataValue may replace the array when it grows it.
    ''' </summary>
    Private Sub AddCookieParms(ByRef DataRow As String(), ByVal Entry As WebLogEntry)

        For Each Key As String In Entry.Cookies.Keys
            Call AddDataValue(DataRow, "Cookie: " & Key, Entry.Cookies(Key))
        Next

    End Sub

    Private Sub AddQueryParms(ByRef DataRow As String(), ByVal Entry As WebLogEntry)

        For Each Key As String In Entry.UriQueryValues.Keys
            Call AddDataValue(DataRow, "URL Parameter: " & Key, Entry.UriQueryValues(Key))
        Next

    End Sub

    ''' <summary>
    ''' Adds a blank line.
    ''' </summary>
    ''' <history>
    ''' 	11/22/2003	Created
    ''' </history>
    Public Sub AddBlankLine()

        ' A one-element empty row is written in the CSV as an empty line.
        Dim DataRow(0) As String

        DataRow(0) = String.Empty

        _rows.Add(DataRow)

    End Sub

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Adds a data value to a column.
    ''' </summary>
    ''' <param name="DataRow">The data row to add the value to.</param>
    ''' <param name="ColumnName">The name of the column to add the data to.</param>
    ''' <param name="Value">The data to add.</param>
    ''' <history>
    '''     11/19/2003    Created
    ''' </history>
    Private Sub AddDataValue(ByRef DataRow As String(), ByVal ColumnName As String, ByVal Value As String)
        Dim ColumnIndex As Integer
        ' New column names are created here, so adding a value can widen the report for all
        ' later rows.
        ColumnIndex = GetColumnIndex(ColumnName, True)
        ' Example: if the row has 4 elements (upper bound 3) and the column is at index 10,
        ' the row grows to 11 elements. Indexes 4 to 9 stay Nothing and are written as empty
        ' fields.
        If ColumnIndex > DataRow.GetUpperBound(0) Then
            ' The ByRef parameter is needed here: ReDim Preserve makes a new array, and
            ' without ByRef the caller would keep the old, shorter one.
            ReDim Preserve DataRow(ColumnIndex)
        End If
        DataRow(ColumnIndex) = Value
    End Sub

    ''' <summary>
    ''' Gets the column index of the column with the specified name.
    ''' </summary>
    ''' <param name="ColumnName">The name of the column to look for. String is not case sensitive.</param>
    ''' <param name="CreateIfNotExists">If True, then create the column name if it doesn't exist, otherwise return -1.</param>
    ''' <returns>An Integer representing the index of the column, starting at 0 as the first column.</returns>
    ''' <history>
    '''     11/19/2003    Created
    ''' </history>
    Private Function GetColumnIndex(ByVal ColumnName As String, ByVal CreateIfNotExists As Boolean) As Integer

        Dim Column As String
        Dim CurrentIndex As Integer

        CurrentIndex = 0

        ' When no name matches, the loop ends with CurrentIndex equal to _columns.Count, which
        ' is the test below.
        For Each Column In _columns
            If String.Compare(ColumnName, Column, True) = 0 Then
                ' Looks at if this column is the correct one.
                Exit For
            End If
            CurrentIndex += 1
        Next

        If CurrentIndex >= _columns.Count Then

            If CreateIfNotExists Then
                ' ArrayList.Add returns the index of the new item, which equals the old Count.
                CurrentIndex = _columns.Add(ColumnName)
            Else
                CurrentIndex = -1
            End If

        End If

        Return CurrentIndex

    End Function

    ''' <summary>
    ''' Gets the resulting report in HTML format.
    ''' </summary>
    ''' <returns>An HTML-formatted string containing a table with the column headers.</returns>
    ''' <history>
    ''' 	11/19/2003	Created
    ''' </history>
    Public Function GetReportHtml() As String

        Dim ReportString As New StringBuilder
        Dim Column As String

        ReportString.Append("<table>")
        ReportString.Append("<tr>")

        ' Only the header row is written; row values are not included in the HTML.
        For Each Column In _columns
            ReportString.Append("<td>" & System.Net.WebUtility.HtmlEncode(Column) & "</td>")
        Next

        ReportString.Append("</tr>")
        ReportString.Append("</table>")

        Return ReportString.ToString

    End Function

#End Region

    Public Function GetReportCsvText() As String

        Dim ReportString As New StringBuilder
        Dim Column As String
        ' IsFirstColumn starts True and is cleared after each value, so a comma goes before
        ' every value except the first.
        Dim IsFirstColumn As Boolean = True

        For Each Column In _columns
            If Not IsFirstColumn Then
                ReportString.Append(",")
            End If

            If Not Column Is Nothing Then
                If Column.Contains(",") OrElse Column.Contains("""") OrElse Column.Contains(vbCr) OrElse Column.Contains(vbLf) Then
                    ReportString.Append("""" & Column.Replace("""", """""") & """")
                Else
                    ReportString.Append(Column)
                End If
            End If

            IsFirstColumn = False

        Next

        ReportString.Append(vbCrLf)

        Dim Row As String()
        Dim Value As String
        ' A row shorter than the header produces fewer fields on its line. The missing
        ' trailing columns are not padded.
        For Each Row In _rows
            IsFirstColumn = True
            For Each Value In Row
                If Not IsFirstColumn Then
                    ReportString.Append(",")
                End If
                ' Cells that were never set are Nothing and produce an empty field between
                ' commas.
                If Not Value Is Nothing Then
                    If Value.Contains(",") OrElse Value.Contains("""") OrElse Value.Contains(vbCr) OrElse Value.Contains(vbLf) Then
                        ReportString.Append("""" & Value.Replace("""", """""") & """")
                    Else
                        ReportString.Append(Value)
                    End If
                End If
                IsFirstColumn = False
            Next
            ReportString.Append(vbCrLf)
        Next


        Return ReportString.ToString

    End Function

End Class
