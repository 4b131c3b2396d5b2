' Enumerations whose integer values the i8084W wrappers convert with Convert.ToInt32 before native
' calls and cast back from native results, covering counter mode, overflow, frequency mode, filter
' status and active level.
Imports Microsoft.VisualBasic
Imports System
Namespace XPAC_IO._i8084W
#Region "i8084W Constants"
    '5.6.25
    Public Enum OperationMode
        DirectionPulse = 0
        UpDown = 1
        Frequency = 2
        Up = 3
        Quadrant = 4
    End Enum

    '5.6.26
    Public Enum CountStatus
        Normal = 0
        Overflow = 1
    End Enum

    '5.9.6
    Public Enum FrequencyMode
        Normal = 0
        HighSpeed = 1
    End Enum

    '5.9.7 & 5.9.8
    Public Enum LPFStatus
        Disabled = 0
        Enabled = 1
    End Enum

    '5.9.9 
    Public Enum ActiveState
        ActiveHigh = 0
        ActiveLow = 1
    End Enum
#End Region
End Namespace
