' Keeps recently used file names newest-first in a fixed array. Add moves a name to slot 0 and
' shifts the entries above its old slot down one place; a new name shifts them all and drops the
' one in slot MaxFiles - 1. Matching ignores case.
Option Explicit On
Option Strict On
<Serializable()> _
Public Class MostRecentlyUsedFileList
  Private _maxFiles As Integer = 4
  Private _nFiles As Integer = 0
  ''' <summary>
  ''' An upper bound of MaxFiles gives MaxFiles + 1 slots, and the shift in Add never writes the
  ''' last one.
  ''' </summary>
  Private _fileList(_maxFiles) As String

  Public Property MaxFiles() As Integer
    Get
      Return _maxFiles
    End Get
    Set(ByVal Value As Integer)
      _maxFiles = Value
      If _maxFiles >= 0 Then ReDim Preserve _fileList(_maxFiles)
      If _maxFiles >= 0 AndAlso _nFiles > _maxFiles Then _nFiles = _maxFiles
    End Set
  End Property

  Public Property Count() As Integer
    Get
      Return _nFiles
    End Get
    Set(ByVal Value As Integer)
      _nFiles = Value
    End Set
  End Property

  Public Sub Add(ByVal FileName As String)
    Dim existingIndex As Integer = 999

    ' existingIndex stays 999 when the name is not yet listed; matching ignores case.
    For i As Integer = 0 To _maxFiles
      If Not (_fileList(i) Is Nothing) AndAlso String.Compare(_fileList(i), FileName, True) = 0 Then
        existingIndex = i
        Exit For
      End If
    Next i

    ' From a, b, c, d with MaxFiles 4, adding c shifts a and b down to give c, a, b, d; adding a
    ' new e gives e, a, b, c.
    For j As Integer = _maxFiles - 1 To 1 Step -1
      If j <= existingIndex AndAlso _
        Not (_fileList(j - 1) Is Nothing) AndAlso Not _fileList(j - 1).Equals(String.Empty) Then
        FileList(j) = FileList(j - 1)
      End If
    Next j

    _fileList(0) = FileName
    If _nFiles < _maxFiles AndAlso existingIndex = 999 Then _nFiles += 1

  End Sub

  Public Property FileList() As String()
    Get
      Return _fileList
    End Get
    Set(ByVal Value As String())
      _fileList = Value
      _nFiles = 0

      If Not _fileList Is Nothing Then
        For Each strFile As String In _fileList
          If Not strFile Is Nothing AndAlso Not strFile.Trim.Equals(String.Empty) Then _nFiles += 1
        Next
      End If
    End Set
  End Property
End Class
