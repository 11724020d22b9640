' Stand-in for the outside control library's layout namespace (declared below; not to be had here): the
' constraints that the grid-bag layout manager places a control by.

Namespace Infragistics.Win.Layout

    ''' <summary>How a control grows to fill its cell.</summary>
    Public Enum FillType
        None
        Horizontal
        Vertical
        Both
    End Enum

    ''' <summary>Where a control that does not fill its cell sits in it.</summary>
    Public Enum AnchorType
        Center
        North
        NorthEast
        East
        SouthEast
        South
        SouthWest
        West
        NorthWest
    End Enum

    ''' <summary>Space kept free on each side (raises Changed so a layout can follow).</summary>
    <ComponentModel.TypeConverter(GetType(ComponentModel.ExpandableObjectConverter))>
    Partial Public Class Insets
        Private _left, _top, _right, _bottom As Integer

        Public Event Changed As EventHandler

        Public Property Left As Integer
            Get
                Return _left
            End Get
            Set(value As Integer)
                _left = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Top As Integer
            Get
                Return _top
            End Get
            Set(value As Integer)
                _top = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Right As Integer
            Get
                Return _right
            End Get
            Set(value As Integer)
                _right = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Bottom As Integer
            Get
                Return _bottom
            End Get
            Set(value As Integer)
                _bottom = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    ''' <summary>How a control is placed in its grid-bag cell.</summary>
    Partial Public Class GridBagConstraint
        Public Property Anchor As AnchorType = AnchorType.Center
        Public Property Fill As FillType = FillType.None
        Public ReadOnly Property Insets As New Insets
    End Class

End Namespace
