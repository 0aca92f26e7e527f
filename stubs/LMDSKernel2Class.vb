' Stand-in for LEAD's licence kernel (LMDSKernelLib2), which this machine does not have. It
' unlocks nothing, whatever key it is given: no key is made for it.
Namespace LMDSKernelLib2

    Public Class LMDSKernel2Class

        Public Sub UnlockModule(ByVal key As String, ByVal moduleType As Integer, ByVal appId As String)
        End Sub

        Public Sub LockModules(ByVal appId As String, ByVal moduleType As Integer)
        End Sub

    End Class

End Namespace
