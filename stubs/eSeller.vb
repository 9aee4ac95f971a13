' Stand-in for the eSellerate purchase and activation engine (the COM control
' "eSellerateControl.350"), a billing and licence service that is not rebuilt here. It refuses
' every serial number and activation, and Purchase answers unpaid, so the trial stays in force.
Namespace Global.ESELLERATECONTROL350Lib

    <Runtime.InteropServices.ProgId("eSellerateControl.350")> _
    Public Class eSeller

        ''' <summary>No serial number is valid.</summary>
        Public Function ValidateSerialNumber(ByVal serial As String, ByVal name As String, ByVal company As String, ByVal key As String) As Integer
            Return 0
        End Function

        ''' <summary>No activation is valid: invalid activation information.</summary>
        Public Function ValidateActivation(ByVal publisher As String, ByVal activation As String, ByVal serial As String) As Integer
            Return -25002
        End Function

        Public Function ActivateSerialNumber(ByVal publisher As String, ByVal activation As String, ByVal serial As String, ByVal flags As Integer) As Integer
            Return -25002
        End Function

        ''' <summary>Unpaid: the purchase dialog was cancelled.</summary>
        Public Function Purchase(ByVal publisher As String, ByVal sku As String, ByVal preview As String, ByVal url As String, ByVal title As String, ByVal a As String, ByVal b As Integer, ByVal c As String, ByVal affiliate As String, ByVal d As String, ByVal activation As String, ByVal e As String) As Integer
            Return -3
        End Function

        Public Function GetSerialNumberCount() As Integer
            Return 0
        End Function

        Public Function GetSerialNumber(ByVal index As Integer) As String
            Return ""
        End Function
    End Class

End Namespace
