Namespace Windows.Forms.UserControls

    ''' <summary>
    ''' Shows one control per item of DataSource, stacked top to bottom (scrolling when they don't fit).
    ''' DataBind raises ItemDataBound for each item, whose handler hands back the control to use
    ''' (AllocatedControl; none leaves the item out); the control is then bound to the item. ControlItems
    ''' holds the bound controls in the order of the items.
    ''' </summary>
    Public Class Repeater
        Inherits UserControl

        Private _dataSource As Object
        Private ReadOnly _controlItems As New ArrayList

        Public Event ItemDataBound(ByVal ItemIndex As Integer, ByVal DataItem As Object, ByRef AllocatedControl As RepeaterBase)

        Public Sub New()
            AutoScroll = True
        End Sub

        Public Property DataSource() As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
            End Set
        End Property

        Public ReadOnly Property ControlItems() As ArrayList
            Get
                Return _controlItems
            End Get
        End Property

        ''' <summary>
        ''' Drops the controls of an earlier binding and makes one for each item of DataSource.
        ''' </summary>
        Public Sub DataBind()
            SuspendLayout()
            For Each c As Control In _controlItems
                Controls.Remove(c)
                c.Dispose()
            Next
            _controlItems.Clear()
            AutoScrollPosition = New Point(0, 0)

            Dim top As Integer = 0
            Dim index As Integer = 0
            If _dataSource IsNot Nothing Then
                For Each item As Object In DirectCast(_dataSource, IEnumerable)
                    Dim allocated As RepeaterBase = Nothing
                    RaiseEvent ItemDataBound(index, item, allocated)
                    If allocated IsNot Nothing Then
                        allocated._itemIndex = index
                        allocated.Width = ClientSize.Width
                        allocated.BindDataItem(item)
                        allocated.Location = New Point(0, top)
                        allocated.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                        Controls.Add(allocated)
                        _controlItems.Add(allocated)
                        top += allocated.Height
                    End If
                    index += 1
                Next
            End If

            ' Leave room for the scroll bar when the controls are taller than the repeater.
            If top > ClientSize.Height Then
                For Each c As Control In _controlItems
                    c.Width = ClientSize.Width - SystemInformation.VerticalScrollBarWidth
                Next
            End If
            ResumeLayout()
        End Sub

    End Class

End Namespace
