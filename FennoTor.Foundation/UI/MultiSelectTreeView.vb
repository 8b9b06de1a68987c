Namespace Windows.Forms.UserControls

    ''' <summary>
    ''' The tree view that lets the user pick several nodes of one level (Ctrl-click): the multi-select
    ''' TreeView of CodersLab.Windows.Controls under the Foundation's name.
    ''' </summary>
    Public Class MultiSelectTreeView
        Inherits CodersLab.Windows.Controls.TreeView

    End Class

End Namespace
