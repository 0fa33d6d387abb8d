Namespace Pelravia.WebLibrary
    Public Class PageHelper
        ' Disabled turns each control off; Reset empties each text box.
        Public Shared Sub ResetControls(ByVal state As eControlState, ByVal ParamArray controls() As WebControl)
            ' An empty controls list leaves nothing changed.
            For Each control As WebControl In controls
                Select Case state
                    Case eControlState.Disabled
                        control.Enabled = False
                    ' Reset touches only text boxes and leaves Enabled alone, so it never turns a
                    ' control back on.
                    Case eControlState.Reset
                        ' TypeOf guards the cast, as CType would throw for a button.
                        If TypeOf control Is TextBox Then CType(control, TextBox).Text = String.Empty
                End Select
            Next
        End Sub
    End Class
End Namespace
