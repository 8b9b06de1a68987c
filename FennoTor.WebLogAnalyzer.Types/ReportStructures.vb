' Builds a tree of report sections, each with an id, text, heading and page number, plus a flat
' top-level collection of sections. Both classes grow their arrays by one with ReDim Preserve on
' each add and keep a separate count. The array and the count stay in step only through the add
' methods, and the exposed arrays are Nothing until the first add.
Imports System.Xml.Serialization

Public Class ReportSection

    Private _sectionID, _sectionText As String
    Private _reportHeading As String
    Private _subSections() As ReportSection
    ''' <summary>
    ''' Count kept alongside the array; it equals the array length after each AddSubSection.
    ''' </summary>
    Private _nSubSections As Integer = 0
    Private _pageNumber As Integer = 0

    Public Property PageNumber() As Integer
        Get
            Return _pageNumber
        End Get
        Set(ByVal Value As Integer)
            _pageNumber = Value
        End Set
    End Property

    Public Property SectionId() As String
        Get
            Return _sectionID
        End Get
        Set(ByVal Value As String)
            _sectionID = Value
        End Set
    End Property

    Public Property SectionText() As String
        Get
            Return _sectionText
        End Get
        Set(ByVal Value As String)
            _sectionText = Value
        End Set
    End Property

    Public Property ReportHeading() As String
        Get
            Return _reportHeading
        End Get
        Set(ByVal Value As String)
            _reportHeading = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the live array, which is Nothing before any child is added, so callers that index it
    ''' need SubSectionCount above zero.
    ''' </summary>
    Public ReadOnly Property SubSection() As ReportSection()
        Get
            Return _subSections
        End Get
    End Property

    Public ReadOnly Property SubSectionCount() As Integer
        Get
            Return _nSubSections
        End Get
    End Property

    Public Sub New(ByVal SectionId As String, ByVal SectionText As String, ByVal ReportHeading As String, ByVal PageNumber As Integer)
        _sectionID = SectionId
        _sectionText = SectionText
        _pageNumber = PageNumber
        _reportHeading = ReportHeading
    End Sub

    Public Sub AddSubSection(ByVal SectionId As String, ByVal SectionText As String, ByVal ReportHeading As String, ByVal PageNumber As Integer)
        Dim subSection As New ReportSection(SectionId, SectionText, ReportHeading, PageNumber)
        ' Grows the array by one. With two children, ReDim sets the upper bound to 2 (length 3),
        ' the new child goes into slot 2, and the count becomes 3.
        ReDim Preserve _subSections(_nSubSections)
        _subSections(_nSubSections) = subSection
        _nSubSections += 1
    End Sub

End Class

Public Class ReportSectionCollection

    Private _reportSections() As ReportSection
    Private _nReportSections As Integer = 0

    Public ReadOnly Property ReportSections() As ReportSection()
        Get
            Return _reportSections
        End Get
    End Property

    Public ReadOnly Property NumberOfReportSections() As Integer
        Get
            Return _nReportSections
        End Get
    End Property

    Public Sub AddReportSection(ByVal section As ReportSection)
        ' Same one-at-a-time growth as AddSubSection; the section passed in is stored as given.
        ReDim Preserve _reportSections(_nReportSections)
        _reportSections(_nReportSections) = section
        _nReportSections += 1
    End Sub

End Class
