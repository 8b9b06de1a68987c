' Swaps an existing control for a DateTimePicker that takes its place in the same control
' collection, copying its location, width and height and showing a long date, optionally with
' time.
Imports FennoTor.WebLogAnalyzer.UI.Forms
Namespace Global.FennoTor.WebLogAnalyzer.UI
Public Module UIHelper

    ''' <summary>
    ''' Replaces textboxes with date pickers.
    ''' </summary>
    ''' <param name="BasedOnControl">The based on control.</param>
    ''' <param name="IncludeTime">if set to <c>true</c> [include time].</param>
    Public Function ReplaceTextBoxWithDatePickerControl(ByVal BasedOnControl As Windows.Forms.Control, ByVal IncludeTime As Boolean, ByVal ParentControls As System.Windows.Forms.Control.ControlCollection) As System.Windows.Forms.DateTimePicker
        Dim newDateTimePicker As New System.Windows.Forms.DateTimePicker
        newDateTimePicker.Location = BasedOnControl.Location
        newDateTimePicker.Width = BasedOnControl.Width
        newDateTimePicker.Height = BasedOnControl.Height
        ' Format must be Custom for CustomFormat to be used; with IncludeTime the picker shows
        ' month name, day and year followed by hour, minute and AM/PM.
        newDateTimePicker.Format = Windows.Forms.DateTimePickerFormat.Custom
        If IncludeTime Then
            newDateTimePicker.CustomFormat = "MMMM d, yyyy  h:mm tt"
            newDateTimePicker.ShowUpDown = False
        Else
            newDateTimePicker.CustomFormat = "MMMM d, yyyy"
            newDateTimePicker.ShowUpDown = False
        End If

        ' For example, a control named TextBoxStart yields a picker named DatePicker_TextBoxStart.
        newDateTimePicker.Name = "DatePicker_" & BasedOnControl.Name

        ' Remove only takes the old control out of ParentControls and does not dispose it, so
        ' ParentControls must be the collection that actually holds BasedOnControl.
        ParentControls.Remove(BasedOnControl)
        ParentControls.Add(newDateTimePicker)

        Return newDateTimePicker
    End Function

End Module
End Namespace
