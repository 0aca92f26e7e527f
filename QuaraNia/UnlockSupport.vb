''' <summary>
''' Provides shared helpers that unlock two toolkit modules, each with its own fixed key, or lock
''' modules again. Each call creates its own kernel object and passes the same application id and
''' the value 2.
''' </summary>
Public Class UnlockSupport
    Private Const SZ_DEFAULTAPPID As String = "QuaraNia"

    Public Shared Sub Unlock()
        Dim lmdsKernel As New LMDSKernelLib2.LMDSKernel2Class
        lmdsKernel.UnlockModule("YOUR-CAPTURE-UNLOCK-KEY", 2, SZ_DEFAULTAPPID)
    End Sub

    Public Shared Sub UnlockRotate()
        Dim lmdsKernel As New LMDSKernelLib2.LMDSKernel2Class
        lmdsKernel.UnlockModule("YOUR-ROTATE-UNLOCK-KEY", 2, SZ_DEFAULTAPPID)
    End Sub

    Public Shared Sub Lock()
        Dim lmdsKernel As New LMDSKernelLib2.LMDSKernel2Class
        lmdsKernel.LockModules(SZ_DEFAULTAPPID, 2)
    End Sub

End Class
