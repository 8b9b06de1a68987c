' Holds a project's per-report settings. ReportDefinitionSet keeps an array of ReportDefinition
' entries keyed by ReportId, and each entry wraps a ReportOptions object that holds the show flag
' and the threshold. Lookups by id ignore case, and adds and removals grow or rebuild the array
' rather than editing a list. GetDefaultReportDefinitions builds the standard set, and Validate
' reconciles a stored set against it by adding missing ids and dropping unknown ones. Duplicate
' gives deep copies at each level, and Equals compares by value, matching set entries by id rather
' than by position.
Imports System.ComponentModel

<Serializable()> _
Public Class ReportDefinitionSet

    ''' <summary>
    ''' Backing array. It is Nothing until definitions are assigned or added, and each add or
    ''' removal resizes or replaces it.
    ''' </summary>
    Private _reportDefinitions() As ReportDefinition

    Public Property ReportDefinitions() As ReportDefinition()
        Get
            Return _reportDefinitions
        End Get
        Set(ByVal Value As ReportDefinition())
            _reportDefinitions = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds a fresh ArrayList on every read, so adding to or removing from the returned list
    ''' leaves the set unchanged. It gives an empty list when the array is Nothing.
    ''' </summary>
    Public ReadOnly Property ReportDefinitionsArrayList() As ArrayList
        Get
            Dim ReportDefArrayList As New ArrayList()
            Dim r As ReportDefinition
            If Not _reportDefinitions Is Nothing Then
                For Each r In _reportDefinitions
                    ReportDefArrayList.Add(r)
                Next
            End If
            Return ReportDefArrayList
        End Get
    End Property

    ''' <summary>
    ''' Linear search that returns the first definition whose ReportId matches ignoring case, so
    ''' "reportsummary" finds "ReportSummary". It returns Nothing when the array is Nothing or no id
    ''' matches.
    ''' </summary>
    Public Function FindReportDefinitionByReportId(ByVal ReportId As String) As ReportDefinition
        If Not ReportDefinitions Is Nothing Then
            Dim Def As ReportDefinition
            For Each Def In ReportDefinitions
                If String.Compare(Def.ReportId, ReportId, True) = 0 Then Return Def
            Next
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Exits without change when the id is not found. Otherwise it copies the definitions that are
    ''' kept into a new list and replaces the array with it.
    ''' </summary>
    Public Sub RemoveReportDefinitionByReportId(ByVal ReportId As String)
        Dim Def As ReportDefinition
        Dim MyDefinitions As ArrayList

        Def = FindReportDefinitionByReportId(ReportId)
        If Def Is Nothing Then Exit Sub

        MyDefinitions = New ArrayList
        For Each DefItem As ReportDefinition In ReportDefinitions
            If Not DefItem.ReportId.Equals(ReportId) Then _
                MyDefinitions.Add(DefItem)
        Next
        ' ToArray with the element type yields a ReportDefinition() that the property accepts, so
        ' the set ends up holding a new array without the removed entries.
        Me.ReportDefinitions = MyDefinitions.ToArray(GetType(ReportDefinition))
    End Sub

    ''' <summary>
    ''' Replaces in place only when a definition with the same id exists and ReplaceIfExists is
    ''' True. In every other case the definition is appended, including an existing id with
    ''' ReplaceIfExists False.
    ''' </summary>
    Public Sub AddReportDefinition(ByVal Definition As ReportDefinition, ByVal ReplaceIfExists As Boolean)
        Dim ExistingDefinition As ReportDefinition = FindReportDefinitionByReportId(Definition.ReportId)
        If Not ExistingDefinition Is Nothing AndAlso ReplaceIfExists Then
            ' Finds the slot by reference, because FindReportDefinitionByReportId returned the
            ' stored instance itself.
            Dim posn As Integer = Array.IndexOf(Of ReportDefinition)(_reportDefinitions, ExistingDefinition)
            If posn > -1 Then _reportDefinitions(posn) = Definition
        Else
            ' Appending grows the array by one. With three entries Index becomes 3 and ReDim
            ' Preserve sets the upper bound to 3, giving length 4. With a Nothing or empty array
            ' Index stays 0 and a one-element array is made.
            Dim Index As Integer = 0
            If Not _reportDefinitions Is Nothing AndAlso _reportDefinitions.GetLength(0) > 0 Then
                Index = ReportDefinitions.GetLength(0)
            End If
            ReDim Preserve _reportDefinitions(Index)
            _reportDefinitions(Index) = Definition
        End If
    End Sub

    ''' <summary>
    ''' Reconciles against a freshly built default set and discards the True/False result.
    ''' </summary>
    Public Sub Validate()
        Validate(GetDefaultReportDefinitions)
    End Sub

    ''' <summary>
    ''' Validates the current ReportDefinitionSet against the DefaultDefinitions
    ''' parameter.  If there are any reports in the DefaultDefinitions object that
    ''' aren't represented in the current set, they will be added to the current set.
    ''' Also, any reports in the current set that aren't represented in the DefaultDefinitions
    ''' object will be removed from the set.  
    ''' </summary>
    ''' <param name="DefaultDefinitions"></param>
    ''' <returns>True = no changes were made to the current ReportDefinitionSet</returns>
    ''' <remarks></remarks>
    Public Function Validate(ByVal DefaultDefinitions As ReportDefinitionSet) As Boolean
        Dim Changed As Boolean = False

        ' Add any missing reports
        For Each def As ReportDefinition In DefaultDefinitions.ReportDefinitions
            If FindReportDefinitionByReportId(def.ReportId) Is Nothing Then
                ' ReplaceIfExists is True here, but the id was just found missing, so this appends
                ' the default definition instance itself, not a copy.
                AddReportDefinition(def, True)
                Changed = True
            End If
        Next

        ' Remove any extra reports
        For Each def As ReportDefinition In ReportDefinitions
            ' The loop walks the array as it was when the loop began. Each removal assigns a new
            ' array instead of changing that one, so the enumeration is not disturbed.
            If DefaultDefinitions.FindReportDefinitionByReportId(def.ReportId) Is Nothing Then
                RemoveReportDefinitionByReportId(def.ReportId)
                Changed = True
            End If
        Next

        ' Inverted result: True means the set already matched the defaults, and False means
        ' something was added or removed.
        Return Not Changed
    End Function

    ''' <summary>
    ''' Deep copy: a new array of the same length whose slots hold ReportDefinition.Duplicate
    ''' copies, so edits to the copy do not reach this set.
    ''' </summary>
    Public Function Duplicate() As ReportDefinitionSet
        Dim newReportDefinitionSet As New ReportDefinitionSet
        Dim i As Integer

        ' A VB array declaration takes the upper bound, so this array has exactly the length of
        ' the source.
        Dim newReportDefinitions(ReportDefinitions.GetUpperBound(0)) As ReportDefinition
        newReportDefinitionSet.ReportDefinitions = newReportDefinitions

        For i = 0 To ReportDefinitions.GetUpperBound(0)
            newReportDefinitionSet.ReportDefinitions(i) = ReportDefinitions(i).Duplicate
        Next

        Return newReportDefinitionSet

    End Function


    ''' <summary>
    ''' Builds a new set of fourteen standard reports on each call, all with ShowReport set to True.
    ''' </summary>
    Public Shared Function GetDefaultReportDefinitions() As ReportDefinitionSet

        Dim defs As New ArrayList

        ' These are template options. Each report below gets its own Duplicate of a template, so
        ' changing one report's threshold does not change the other reports built from the same
        ' template.
        Dim threshold_TopNPercent As New ReportOptions(True, ReportOptions.ThresholdType.Top_N_Percent, 90)
        Dim threshold_TopNValues As New ReportOptions(True, ReportOptions.ThresholdType.Top_N_Values, 10)
        Dim threshold_MinPercent As New ReportOptions(True, ReportOptions.ThresholdType.Minimum_Percent_Of_Total, 2)
        Dim threshold_ShowAll As New ReportOptions(True, ReportOptions.ThresholdType.Show_All, 100)

        ' Used by the reports given option class None.
        Dim threshold_Undefined As New ReportOptions(True, ReportOptions.ThresholdType.Undefined, 0)

        defs.Add(New ReportDefinition("ReportSummary", "Summary", ReportDefinition.ReportOptionClass.None, threshold_Undefined.Duplicate()))

        ' Threshold-Based Report Definitions
        defs.Add(New ReportDefinition("ReportTopWebPages", "Top Web Pages", ReportDefinition.ReportOptionClass.Threshold_All, threshold_TopNValues.Duplicate))
        defs.Add(New ReportDefinition("ReportMostRequestedImages", "Top Images", ReportDefinition.ReportOptionClass.Threshold_All, threshold_TopNValues.Duplicate))
        defs.Add(New ReportDefinition("ReportMostRequestedFiles", "Top Other Files", ReportDefinition.ReportOptionClass.Threshold_All, threshold_TopNValues.Duplicate))
        defs.Add(New ReportDefinition("ReportTopTransactions", "Top Transactions", ReportDefinition.ReportOptionClass.Threshold_All, threshold_TopNValues.Duplicate))

        ' Date-Related Reports
        defs.Add(New ReportDefinition("ReportDailyActivity", "Daily Activity", ReportDefinition.ReportOptionClass.None, threshold_Undefined.Duplicate))
        defs.Add(New ReportDefinition("ReportDayOfWeekActivity", "Activity by Day of Week", ReportDefinition.ReportOptionClass.None, threshold_Undefined.Duplicate))
        defs.Add(New ReportDefinition("ReportHourlyActivity", "Hourly Activity", ReportDefinition.ReportOptionClass.None, threshold_Undefined.Duplicate))

        'Browser / Operating System
        defs.Add(New ReportDefinition("ReportTopWebBrowsers", "Top Browsers", ReportDefinition.ReportOptionClass.Threshold_All, threshold_MinPercent.Duplicate))
        defs.Add(New ReportDefinition("ReportTopOperatingSystems", "Top Operating Systems", ReportDefinition.ReportOptionClass.Threshold_All, threshold_MinPercent.Duplicate))

        'Referral Information
        defs.Add(New ReportDefinition("ReportTopReferralURLs", "Top Referral URLs", ReportDefinition.ReportOptionClass.Threshold_All, threshold_TopNValues.Duplicate))
        defs.Add(New ReportDefinition("ReportTopReferralDomains", "Top Referral Domains", ReportDefinition.ReportOptionClass.Threshold_All, threshold_TopNValues.Duplicate))

        'HTTP Status Codes
        defs.Add(New ReportDefinition("ReportHttpStatusCodes", "HTTP Status Codes", ReportDefinition.ReportOptionClass.Threshold_All, threshold_ShowAll.Duplicate))
        defs.Add(New ReportDefinition("ReportTopErrorHits", "Error Hits", ReportDefinition.ReportOptionClass.Threshold_All, threshold_MinPercent.Duplicate))

        Dim defaultSet As New ReportDefinitionSet

        defaultSet.ReportDefinitions = defs.ToArray(GetType(ReportDefinition))

        Return defaultSet

    End Function

    ''' <summary>
    ''' Value equality requires the same exact type, the same number of entries, and for every entry
    ''' an equal counterpart with the same id (ignoring case) in the other set. Matching is by id,
    ''' so entry order does not matter.
    ''' </summary>
    Public Overloads Overrides Function Equals(ByVal You As Object) As Boolean
        If You Is Nothing OrElse You.GetType IsNot GetType(ReportDefinitionSet) Then Return False

        Dim MyYou As ReportDefinitionSet = You

        If MyYou.ReportDefinitions.GetLength(0) <> Me.ReportDefinitions.GetLength(0) Then Return False

        Dim DefMe As ReportDefinition
        Dim DefYou As ReportDefinition
        For Each DefMe In ReportDefinitions
            DefYou = MyYou.FindReportDefinitionByReportId(DefMe.ReportId)
            If DefYou Is Nothing OrElse Not DefMe.Equals(DefYou) Then Return False
        Next

        ' This second pass catches mismatches the first pass misses when an id repeats within a
        ' set, because lookup returns only the first match. For example, entries A, A against A, B
        ' pass the first loop but fail here on B.
        For Each DefYou In MyYou.ReportDefinitions
            DefMe = Me.FindReportDefinitionByReportId(DefYou.ReportId)
            If DefMe Is Nothing OrElse Not DefYou.Equals(DefMe) Then Return False
        Next

        Return True

    End Function

End Class

''' <summary>
''' One report's id, display title, option class and ReportOptions. The show and threshold
''' properties forward to SelectedOptions.
''' </summary>
<Serializable()> _
Public Class ReportDefinition

#Region " Enumerations "

    Enum ReportOptionClass
        None
        Threshold_All
        ''' <summary>
        ''' NoClass is an alias with the same underlying value as None.
        ''' </summary>
        NoClass = None
    End Enum

#End Region

#Region " Member Variables "

    Private _reportId As String
    Private _reportTitle As String
    Private _optionClass As ReportOptionClass
    Private _selectedOptions As ReportOptions

#End Region

#Region " Properties "

    Public Property ReportId() As String
        Get
            Return _reportId
        End Get
        Set(ByVal Value As String)
            _reportId = Value
        End Set
    End Property

    Public Property ReportTitle() As String
        Get
            Return _reportTitle
        End Get
        Set(ByVal Value As String)
            _reportTitle = Value
        End Set
    End Property

    Public Property OptionClass() As ReportOptionClass
        Get
            Return _optionClass
        End Get
        Set(ByVal Value As ReportOptionClass)
            _optionClass = Value
        End Set
    End Property

    Public Property SelectedOptions() As ReportOptions
        Get
            Return _selectedOptions
        End Get
        Set(ByVal Value As ReportOptions)
            _selectedOptions = Value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to SelectedOptions. When SelectedOptions is Nothing, the getter falls through and
    ''' returns False and the setter does nothing.
    ''' </summary>
    Public Property ShowReport() As Boolean
        Get
            If SelectedOptions IsNot Nothing Then
                Return SelectedOptions.ShowReport
            End If
        End Get
        Set(ByVal Value As Boolean)
            If SelectedOptions IsNot Nothing Then
                SelectedOptions.ShowReport = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same forwarding as ShowReport; the getter returns 0 when there is no SelectedOptions.
    ''' </summary>
    Public Property ThresholdValue() As Integer
        Get
            If SelectedOptions IsNot Nothing Then
                Return SelectedOptions.ThresholdValue
            End If
        End Get
        Set(ByVal Value As Integer)
            If SelectedOptions IsNot Nothing Then
                SelectedOptions.ThresholdValue = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text form of the threshold for editing. For example, 15 reads as "15" and 0 reads as "".
    ''' Setting blank or whitespace text stores 0, text that parses as an integer stores that
    ''' number, and unparsable text such as "abc" leaves the value unchanged.
    ''' </summary>
    Public Property DisplayThresholdValue() As String
        Get
            If ThresholdValue = 0 Then
                Return String.Empty
            End If
            Return ThresholdValue.ToString
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing OrElse Value.Trim.Equals(String.Empty) Then
                ThresholdValue = 0
            Else
                Dim ParsedValue As Integer
                If Integer.TryParse(Value, ParsedValue) Then ThresholdValue = ParsedValue
            End If
        End Set
    End Property

    ''' <summary>
    ''' Display form of the threshold type with underscores shown as spaces, so Top_N_Percent reads
    ''' "Top N Percent".
    ''' </summary>
    Public Property TypeOfThresholdDisplayValue() As String
        Get
            Return TypeOfThreshold.ToString.Replace("_", " ")
        End Get
        Set(ByVal Value As String)
            ' Reverses the display form. The name match is case-sensitive, so text matching no
            ' ThresholdType name, such as "top n percent", sets Undefined.
            Dim SearchString As String = Value.Replace(" ", "_")
            For Each Item As String In System.Enum.GetNames(GetType(ReportOptions.ThresholdType))
                If Item.Equals(SearchString) Then
                    TypeOfThreshold = System.Enum.Parse(GetType(ReportOptions.ThresholdType), SearchString)
                    Return
                End If
            Next
            TypeOfThreshold = ReportOptions.ThresholdType.Undefined
        End Set
    End Property

    ''' <summary>
    ''' Returns Undefined when there is no SelectedOptions.
    ''' </summary>
    Public Property TypeOfThreshold() As ReportOptions.ThresholdType
        Get
            If SelectedOptions IsNot Nothing Then
                Return SelectedOptions.TypeOfThreshold
            End If
            Return ReportOptions.ThresholdType.Undefined
        End Get
        Set(ByVal Value As ReportOptions.ThresholdType)
            If SelectedOptions IsNot Nothing Then
                SelectedOptions.TypeOfThreshold = Value
            End If
        End Set
    End Property

#End Region

#Region " Constructors "

    ''' <summary>
    ''' A public parameterless constructor is what XmlSerializer needs to rebuild these objects when
    ''' a project is deserialized.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ReportId As String, ByVal ReportTitle As String, ByVal OptionClass As ReportOptionClass, ByVal SelectedOptions As ReportOptions)
        Me.ReportId = ReportId
        Me.ReportTitle = ReportTitle
        Me.OptionClass = OptionClass
        Me.SelectedOptions = SelectedOptions
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Copies the fields and duplicates SelectedOptions so the copy owns its own options object.
    ''' The three forwarding setters then write the same values into that new options object.
    ''' </summary>
    Public Function Duplicate() As ReportDefinition
        Dim newDefinition As New ReportDefinition

        newDefinition.OptionClass = OptionClass
        newDefinition.ReportId = ReportId
        newDefinition.ReportTitle = ReportTitle
        newDefinition.SelectedOptions = SelectedOptions.Duplicate
        newDefinition.ShowReport = ShowReport
        newDefinition.ThresholdValue = ThresholdValue
        newDefinition.TypeOfThreshold = TypeOfThreshold
        Return newDefinition
    End Function

    ''' <summary>
    ''' Compares the option class, id, title and the three forwarded option values. The type must
    ''' match exactly, so an instance of a subclass is never equal.
    ''' </summary>
    Public Overloads Overrides Function Equals(ByVal obj As Object) As Boolean

        Dim Other As ReportDefinition = Nothing
        If obj Is Nothing OrElse obj.GetType IsNot GetType(ReportDefinition) Then Return False

        Other = obj
        If Other.OptionClass <> OptionClass Then Return False
        If Not Other.ReportId = ReportId Then Return False
        If Not Other.ReportTitle = ReportTitle Then Return False
        If Not Other.ShowReport = ShowReport Then Return False
        If Not Other.ThresholdValue = ThresholdValue Then Return False
        If Not Other.TypeOfThreshold = TypeOfThreshold Then Return False

        Return True

    End Function

#End Region

End Class

''' <summary>
''' Plain holder for whether a report is shown, plus a threshold type and value. The defaults pair
''' 90 with Top_N_Percent, 10 with Top_N_Values and 2 with Minimum_Percent_Of_Total.
''' </summary>
<Serializable()> _
    Public Class ReportOptions

#Region " Enums "

    Public Enum ReportOptionTypes
        Threshold
    End Enum

    ''' <summary>
    ''' ReportDefinition.TypeOfThresholdDisplayValue turns these names into display text by swapping
    ''' underscores for spaces. Renaming a member changes the text shown and which text parses back.
    ''' </summary>
    Public Enum ThresholdType
        Undefined
        Top_N_Percent
        Top_N_Values
        Minimum_Percent_Of_Total
        Show_All
    End Enum

#End Region

#Region " Member Variables "

    Private _showReport As Boolean
    Private _thresholdValue As Integer
    Private _typeOfThreshold As ThresholdType

#End Region

#Region " Properties "

    Public Property ShowReport() As Boolean
        Get
            Return _showReport
        End Get
        Set(ByVal Value As Boolean)
            _showReport = Value
        End Set
    End Property

    Public Property ThresholdValue() As Integer
        Get
            Return _thresholdValue
        End Get
        Set(ByVal Value As Integer)
            _thresholdValue = Value
        End Set
    End Property

    Public Property TypeOfThreshold() As ThresholdType
        Get
            Return _typeOfThreshold
        End Get
        Set(ByVal Value As ThresholdType)
            _typeOfThreshold = Value
        End Set
    End Property

#End Region

#Region " Constructors "

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ShowReport As Boolean, ByVal TypeOfThreshold As ThresholdType, ByVal ThresholdValue As Integer)
        Me.ShowReport = ShowReport
        Me.TypeOfThreshold = TypeOfThreshold
        Me.ThresholdValue = ThresholdValue
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Copying the fields is enough for a full copy because all three are value types.
    ''' </summary>
    Public Function Duplicate() As ReportOptions
        Dim newOptions As New ReportOptions
        newOptions.ShowReport = ShowReport
        newOptions.ThresholdValue = ThresholdValue
        newOptions.TypeOfThreshold = TypeOfThreshold
        Return newOptions
    End Function

#End Region


End Class
