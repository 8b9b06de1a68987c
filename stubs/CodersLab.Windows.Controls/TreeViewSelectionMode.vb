' Stand-in for CodersLab.Windows.Controls.TreeViewSelectionMode (multi-select TreeView library, not to be had).
' How far a Ctrl-click may widen the selection of the TreeView.

Public Enum TreeViewSelectionMode
    SingleSelect = 0
    MultiSelect = 1
    MultiSelectSameLevel = 2
    MultiSelectSameParent = 3
End Enum
