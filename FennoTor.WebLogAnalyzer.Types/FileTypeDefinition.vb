''' <summary>
''' Pairs a file name pattern with a FileTypeEnum category, set either through the two-argument
''' constructor or through the properties.
''' </summary>
Public Class FileTypeDefinition
  Private _filePattern As String
  Private _fileType As Enumerations.FileTypeEnum

  ''' <summary>
  ''' Leaves FileType at 0, which is not one of the defined values 1, 2 and 99.
  ''' </summary>
  Sub New()

  End Sub

  Sub New(ByVal Pattern As String, ByVal FType As Enumerations.FileTypeEnum)
    _filePattern = Pattern
    _fileType = FType
  End Sub
  Public Property FilePattern() As String
    Get
      Return _filePattern
    End Get
    Set(ByVal Value As String)
      _filePattern = Value
    End Set
  End Property

  Public Property FileType() As Enumerations.FileTypeEnum
    Get
      Return _fileType
    End Get
    Set(ByVal Value As Enumerations.FileTypeEnum)
      _fileType = Value
    End Set
  End Property
End Class
