Imports System.Runtime.CompilerServices

Public Module ThreadPoolExtensions
    ''' <summary>Enqueue for a task written as Sub(state); the state is always Nothing.</summary>
    <Extension>
    Public Sub Enqueue(pool As ThreadPool, task As Threading.WaitCallback)
        pool.Enqueue(Sub() task(Nothing))
    End Sub
End Module
