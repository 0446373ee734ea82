' Stand-in for the licence control ESELLERATECONTROL365Lib.eSeller (COM, ProgId "eSellerateControl.365"),
' which checks and activates serial numbers against the seller's licence server. That server cannot be
' had here, so this stand-in always refuses: no serial validates, activates or deactivates. The Demo
' path is how the program runs.
Namespace ESELLERATECONTROL365Lib

    <System.Runtime.InteropServices.ProgId("eSellerateControl.365")>
    Public Class eSeller

        Private Const RefusedByServer As Integer = -25000

        ''' <summary>Upper case, without blanks or dashes, as a typed serial is compared.</summary>
        Public Function StandardizeSerialNumber(ByVal serial As Object) As String
            Return UCase(Replace(Replace(Trim(CStr(serial)), " ", ""), "-", ""))
        End Function

        ''' <summary>0: the serial is not valid.</summary>
        Public Function ValidateSerialNumber(ByVal serial As Object, ByVal name As Object, ByVal company As Object, ByVal key As Object) As Integer
            Return 0
        End Function

        Public Function ValidateActivation(ByVal publisherId As Object, ByVal activationCode As Object, ByVal serial As Object) As Integer
            Return RefusedByServer
        End Function

        Public Function ActivateSerialNumber(ByVal publisherId As Object, ByVal activationCode As Object, ByVal serial As Object, ByVal mode As Object) As Integer
            Return RefusedByServer
        End Function

        Public Function DeactivateSerialNumber(ByVal publisherId As Object, ByVal activationId As Object, ByVal serial As Object, ByRef result As Object) As Integer
            Return RefusedByServer
        End Function

        ''' <summary>No activation was ever made: the earliest date.</summary>
        Public Function DateActivation(ByVal publisherId As Object, ByVal activationCode As Object, ByVal serial As Object) As Date
            Return Date.MinValue
        End Function

        Public Function Today() As Date
            Return Date.Today
        End Function

    End Class

End Namespace
