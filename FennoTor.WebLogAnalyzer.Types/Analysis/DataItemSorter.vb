' Orders DataEntityItems for ArrayList.Sort from a spec such as
' "NumberOfHits:DESC;BrowserName:ASC". The constructor parses it into an ordered list of field
' names and directions. Compare reads each field from both items through GetFieldValue and returns
' the first nonzero result, so later fields only break ties.
Imports System.Collections

Namespace Analysis
    Public Class DataItemSorter
        Implements IComparer

        Private Class SortField

            Public FieldName As String
            Public Ascending As Boolean = True

        End Class

        Private _sortSpecification As String = String.Empty
        Private _sortFields As New ArrayList()


        ''' <summary>
        ''' Each part split on ';' must contain exactly one ':' or this throws. A trailing ';'
        ''' yields an empty part that throws, and so does a Nothing or blank spec, since it splits
        ''' into one empty part.
        ''' </summary>
        Public Sub New(ByVal SortSpecification As String)
            Dim fields() As String
            Dim f As String
            If SortSpecification Is Nothing Then
                _sortSpecification = String.Empty
            Else
                _sortSpecification = SortSpecification.Trim()
            End If
            fields = _sortSpecification.Split(";"c)
            For Each f In fields
                Dim spec() As String
                spec = f.Split(":"c)
                If spec.GetLength(0) <> 2 Then
                    Throw New Exception("Invalid Sort Specification: " & f)
                End If
                Dim sf As New SortField()
                sf.FieldName = spec(0).Trim()
                ' Only "ASC" in any letter case means ascending; any other text is descending.
                ' spec(1) is not trimmed, so "Hits: ASC" sorts descending.
                sf.Ascending = (String.Compare(spec(1), "ASC", True) = 0)
                _sortFields.Add(sf)
            Next
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim sf As SortField
            For Each sf In _sortFields
                Dim xval As Object = CType(x, DataEntityItem).GetFieldValue(sf.FieldName)
                Dim yval As Object = CType(y, DataEntityItem).GetFieldValue(sf.FieldName)
                Dim res As Integer = 0
                ' Nothing sorts before any value. The direction is applied only in the Else
                ' branch, so under DESC Nothing still comes first.
                If xval Is Nothing And yval Is Nothing Then
                    res = 0
                ElseIf xval Is Nothing And Not yval Is Nothing Then
                    res = -1
                ElseIf Not xval Is Nothing And yval Is Nothing Then
                    res = 1
                Else
                    ' The branch is chosen by x's runtime type, and y is cast to the same type.
                    ' Types not listed, such as Long or Boolean, leave res at 0, so such fields
                    ' never decide the order.
                    If xval.GetType() Is GetType(String) Then
                        ' String.Compare here is case-sensitive and culture-aware.
                        res = [String].Compare(CType(xval, String), CType(yval, String))
                    ElseIf xval.GetType() Is GetType(Integer) Then
                        ' Only the sign of the difference is used: 3 versus 7 gives -4, so x sorts
                        ' first.
                        res = CType(xval, Integer) - CType(yval, Integer)
                    ElseIf xval.GetType() Is GetType(ULong) Then
                        ' The ULong counters such as NumberOfHits land in this branch.
                        If CType(xval, ULong) > CType(yval, Long) Then
                            res = 1
                        ElseIf CType(xval, ULong) < CType(yval, Long) Then
                            res = -1
                        End If
                    ElseIf xval.GetType() Is GetType(DateTime) Then
                        If CType(xval, DateTime) > CType(yval, DateTime) Then
                            res = 1
                        ElseIf CType(xval, DateTime) < CType(yval, DateTime) Then
                            res = -1
                        End If
                    ElseIf xval.GetType() Is GetType(Double) Then
                        If CType(xval, Double) > CType(yval, Double) Then
                            res = 1
                        ElseIf CType(xval, Double) < CType(yval, Double) Then
                            res = -1
                        Else
                            res = 0
                        End If
                    End If
                    If Not sf.Ascending Then
                        res = res * -1
                    End If
                End If

                ' The first field that differs decides; if all tie, 0 is returned.
                If res <> 0 Then
                    Return res
                End If
            Next
            Return 0
        End Function
    End Class
End Namespace
