' A user control for choosing a search data field from a combo box and entering an optional key
' value for it. The constructor fills the combo with a "None" entry followed by display names from
' GeneralHelper for SearchDataItem, with UNDEFINED passed in the integer array. SelectedField
' converts between those display strings and enum values, treating "None" as UNDEFINED. Choosing a
' field that needs no key value clears and disables the key text box.
Imports System.ComponentModel
Imports FennoTor.WebLogAnalyzer.Business

Namespace UserControls
Public Class UserControlFieldIdentification
	''' <summary>
	''' Retrieves or sets the selected field.
	''' </summary>
	Public Property SelectedField() As Types.Enumerations.SearchDataItem
		Get
			' No selection and the "None" placeholder both map to UNDEFINED, so the placeholder
			' text is never parsed as an enum name.
			If ComboBoxFieldName.SelectedItem Is Nothing OrElse _
			ComboBoxFieldName.SelectedItem.ToString.Equals("None") Then
				Return Types.Enumerations.SearchDataItem.UNDEFINED
			End If

			Return CType(GeneralHelper.GetEnumValueFromString(GetType(Types.Enumerations.SearchDataItem), _
			GeneralHelper.GetEnumNameFromDisplayItem(Me.ComboBoxFieldName.SelectedItem.ToString)), _
			Types.Enumerations.SearchDataItem)
		End Get
		Set(ByVal Value As Types.Enumerations.SearchDataItem)
			' A value whose display text is not in the list falls back to "None" instead of
			' keeping the previous selection.
			If Me.ComboBoxFieldName.Items.Contains(GeneralHelper.GetDisplayItemFromEnum(Value.ToString)) Then
				Me.ComboBoxFieldName.SelectedItem = GeneralHelper.GetDisplayItemFromEnum(Value.ToString)
			Else
				Me.ComboBoxFieldName.SelectedItem = "None"
			End If
		End Set
	End Property

	''' <summary>
	''' Retrieves or sets the key value.
	''' </summary>
	Public Property KeyValue() As String
		Get
			' Both getter and setter trim, so surrounding whitespace never reaches the caller.
			Return Me.TextBoxKeyValue.Text.Trim
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then
				Me.TextBoxKeyValue.Text = String.Empty
			Else
				Me.TextBoxKeyValue.Text = Value.Trim
			End If
		End Set
	End Property

	Public Sub New()
		MyBase.New()

		' This call is required by the Windows Form Designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		BindComboBox()
	End Sub

	''' <summary>
	''' Enables or disables the key value field based on the selected item.
	''' </summary>
	Private Sub ComboBoxFieldName_SelectedIndexChanged(ByVal sender As System.Object, _
	ByVal e As System.EventArgs) Handles ComboBoxFieldName.SelectedIndexChanged

		' The text is cleared before disabling, so KeyValue does not return a key typed for an
		' earlier field.
		If Not GeneralHelper.FieldTypeRequiresKeyValue(Me.ComboBoxFieldName.SelectedItem.ToString) Then
			Me.TextBoxKeyValue.Text = String.Empty
			Me.TextBoxKeyValue.Enabled = False
		Else
			Me.TextBoxKeyValue.Enabled = True
		End If
	End Sub

	Private Sub BindComboBox()
		Dim enumName As String

		Me.ComboBoxFieldName.Items.Clear()
		Me.ComboBoxFieldName.Items.Add("None")

		For Each enumName In GeneralHelper.GetEnumerationNames(GetType(Types.Enumerations.SearchDataItem), New Integer() {Types.Enumerations.SearchDataItem.UNDEFINED})
			Me.ComboBoxFieldName.Items.Add(GeneralHelper.GetDisplayItemFromEnum(enumName))
		Next

		' Setting the selection here raises SelectedIndexChanged, which sets the key box's enabled
		' state for the initial entry.
		Me.ComboBoxFieldName.SelectedItem = "None"
	End Sub

	Private Sub UserControlFieldIdentification_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

	End Sub
End Class
End Namespace
