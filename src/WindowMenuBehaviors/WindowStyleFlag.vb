' Combinable bit flags for the system menu, minimize box and maximize box window styles.
Namespace WindowMenuBehaviors
<Flags>
Public Enum WindowStyleFlag As UInteger
    WS_SYSMENU = &H80000
    WS_MINIMIZEBOX = &H20000
    WS_MAXIMIZEBOX = &H10000
End Enum
End Namespace
