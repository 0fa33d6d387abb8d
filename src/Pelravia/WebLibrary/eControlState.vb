Namespace Pelravia.WebLibrary
    ''' <summary>
    ''' Chooses what PageHelper.ResetControls does to each control it is given.
    ''' </summary>
    Public Enum eControlState
        Disabled
        Reset
    End Enum
End Namespace
