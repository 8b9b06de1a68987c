Namespace Windows.Forms.UserControls

    ''' <summary>
    ''' Base of the controls that a Repeater shows, one per item of its DataSource. The Repeater sets
    ''' _itemIndex (the item's place, from 0) and then calls BindDataItem with the item.
    ''' </summary>
    Public Class RepeaterBase
        Inherits UserControl

        Protected Friend _itemIndex As Integer

        Public Overridable Sub BindDataItem(ByVal Value As Object)
        End Sub

    End Class

End Namespace
