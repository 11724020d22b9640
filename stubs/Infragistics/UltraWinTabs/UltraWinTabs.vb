' Stand-in for the outside control library's Infragistics.Win.UltraWinTabs enums (not to be had here): the tab layout
' settings that designer files give, written from the project's callers.
Namespace Infragistics.Win.UltraWinTabs

    Public Enum TabOrientation
        [Default]
        LeftTop
        RightTop
    End Enum

    Public Enum TextOrientation
        [Default]
        Horizontal
    End Enum

    Public Enum TabLayoutStyle
        [Default]
        SingleRowFixedWithNavigationArrows
    End Enum

    Public Enum TabStyle
        [Default]
    End Enum

    Public Enum TabCloseButtonLocation
        [Default]
    End Enum

End Namespace
