' Stand-in for the Guna UI2 WinForms library (not served here), written for this project:
' the enum values that the project's designers assign.
Namespace Guna.UI2.WinForms.Enums

    Public Enum ButtonMode
        DefaultButton
        RadioButton
        ToggleButton
    End Enum

    Public Enum ControlBoxType
        CloseBox
        MaximizeBox
        MinimizeBox
    End Enum

    Public Enum ShadowMode
        Dropped
        Circle
    End Enum

End Namespace
