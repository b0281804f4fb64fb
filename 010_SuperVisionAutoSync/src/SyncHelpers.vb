' Lets callers run the SuperVision sync steps as plain module calls by forwarding each one, with
' its arguments unchanged, to a job object. SyncFromHelpers hands each received file kind,
' together with the caller's connection and transaction, to a single shared from-job.
' SyncToHelpers routes the roster steps to one job and the MVR steps to another.
Imports System.Data.SqlClient
Imports SuperVision

'The SuperVision sync steps are AutoSync's SuperVision jobs (one copy): these modules hand on to them.
Module SyncFromHelpers
    ''' <summary>
    ''' Module fields are created once, on first use of the module, so every file handler here
    ''' shares this one job instance.
    ''' </summary>
    ReadOnly Job As New AutoSync.SuperVisionSyncFtpFrom

    ''' <summary>
    ''' The caller's open connection and transaction are passed through as given; this module
    ''' neither opens nor commits them.
    ''' </summary>
    Sub HandleImportRejects(file As ImportRejectsFile, conn As SqlConnection, transaction As SqlTransaction)
        Job.HandleImportRejects(file, conn, transaction)
    End Sub

    Sub HandleMvrReport(file As MvrReportFile, conn As SqlConnection, transaction As SqlTransaction)
        Job.HandleMvrReport(file, conn, transaction)
    End Sub

    Sub HandlePointer(file As PointerFile, conn As SqlConnection, transaction As SqlTransaction)
        Job.HandlePointer(file, conn, transaction)
    End Sub

    Sub HandleUnprocessed(file As UnprocessedFile, conn As SqlConnection, transaction As SqlTransaction)
        Job.HandleUnprocessed(file, conn, transaction)
    End Sub

    Sub HandleErrorFile(file As ErrorFile, conn As SqlConnection, transaction As SqlTransaction)
        Job.HandleErrorFile(file, conn, transaction)
    End Sub
End Module

Module SyncToHelpers
    ''' <summary>
    ''' The roster calls and the MVR calls go to separate job instances, each shared by every call
    ''' to its group.
    ''' </summary>
    ReadOnly RosterJob As New AutoSync.SuperVisionSyncRosterTo
    ReadOnly MvrJob As New AutoSync.SuperVisionSyncMvrsTo

    Sub BuildRoster(rosterSync As RosterSyncTo)
        RosterJob.BuildRoster(rosterSync)
    End Sub

    Sub EmailSkipped(skipped As List(Of RosterEntry))
        RosterJob.EmailSkipped(skipped)
    End Sub

    Sub UpdateSyncToTime()
        RosterJob.UpdateSyncToTime()
    End Sub

    ''' <summary>
    ''' Returns the job's list itself, so the caller gets exactly the requests the job built.
    ''' </summary>
    Function BuildMVRRequests() As List(Of ProductRequest)
        Return MvrJob.BuildMVRRequests()
    End Function

    Sub UpdateMVRRequest(request As ProductRequest, response As ProductResponse)
        MvrJob.UpdateMVRRequest(request, response)
    End Sub

    Sub EmailMVRError(request As ProductRequest, response As ProductResponse)
        MvrJob.EmailMVRError(request, response)
    End Sub
End Module
