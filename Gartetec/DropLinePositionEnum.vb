''' <summary>
''' Combinable drop positions relative to a node; All is OnNode, AboveNode and BelowNode together.
''' </summary>
<Flags()> _
Public Enum DropLinePositionEnum As Integer
    None = 0
    OnNode = 1
    AboveNode = 2
    BelowNode = 4
    All = 7
End Enum
