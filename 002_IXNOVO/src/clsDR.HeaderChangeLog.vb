' Records audit entries for edits to a daily report header by comparing the current header with an
' earlier copy, then queues one export entry if anything differed. procLogInChangesDRHeader checks
' a fixed sequence of fields. For each difference it passes the old and new values as text to
' procLogInChangeDRHeader, which builds a change-log item and saves it at once. Once every field
' has been checked, a single export entry keyed on the header's ItemStamp is written when any
' field or the completion flag differed. The current user and the database system come from the
' shared frmZALVINIA.ZALVINIA object.
Imports EvvotraFTP
Imports System.Data.SqlClient
Partial Public Class clsDR
    Implements IDisposable
    ''' <summary>
    ''' Compares the current header with its earlier copy, field by field. Each differing field adds
    ''' one audit entry, in the order checked here. Both arguments are dereferenced without a check,
    ''' so neither may be Nothing.
    ''' </summary>
    Private Sub procLogInChangesDRHeader(nDRHeader As clsDRHeader, nDRHeaderGhost As clsDRHeader)
        ' Starts False, so a header that matches its copy in every checked field produces neither
        ' audit entries nor an export entry.
        Dim nChanged As Boolean = False
        ' The old value always comes from the copy and the new one from the current header: a
        ' number that went from 12 to 13 is logged with FromValue "12" and ToValue "13".
        If nDRHeader.Number <> nDRHeaderGhost.Number Then
            ' The last argument goes to LogPicture. Every header change passes "0".
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - number changed.", nDRHeaderGhost.Number.ToString, nDRHeader.Number.ToString, "0")
            ' The flag is only ever set, never cleared, so a later field that matches cannot undo
            ' an earlier difference.
            nChanged = True
        End If
        If nDRHeader.Status <> nDRHeaderGhost.Status Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - status changed.", nDRHeaderGhost.Status.ToString, nDRHeader.Status.ToString, "0")
            nChanged = True
        End If
        ' Begin and end dates are checked separately, so moving both produces two entries, begin
        ' first.
        If nDRHeader.DateDRBegin <> nDRHeaderGhost.DateDRBegin Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - date begin changed.", nDRHeaderGhost.DateDRBegin.ToString, nDRHeader.DateDRBegin.ToString, "0")
            nChanged = True
        End If
        If nDRHeader.DateDREnd <> nDRHeaderGhost.DateDREnd Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - date end changed.", nDRHeaderGhost.DateDREnd.ToString, nDRHeader.DateDREnd.ToString, "0")
            nChanged = True
        End If
        ' Hours are likewise independent of the dates, so changing a date and its hour yields one
        ' entry for each.
        If nDRHeader.HourFrom <> nDRHeaderGhost.HourFrom Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - initial hour changed.", nDRHeaderGhost.HourFrom.ToString, nDRHeader.HourFrom.ToString, "0")
            nChanged = True
        End If
        If nDRHeader.HourTo <> nDRHeaderGhost.HourTo Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - final hour changed.", nDRHeaderGhost.HourTo.ToString, nDRHeader.HourTo.ToString, "0")
            nChanged = True
        End If
        ' Owner and charterer voyage numbers are separate fields, and each is logged only when it
        ' differs.
        If nDRHeader.OwnerVoyageNumber <> nDRHeaderGhost.OwnerVoyageNumber Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - owner voyage number changed.", nDRHeaderGhost.OwnerVoyageNumber.ToString, nDRHeader.OwnerVoyageNumber.ToString, "0")
            nChanged = True
        End If
        If nDRHeader.ChartererVoyageNumber <> nDRHeaderGhost.ChartererVoyageNumber Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - charterer voyage number changed.", nDRHeaderGhost.ChartererVoyageNumber.ToString, nDRHeader.ChartererVoyageNumber.ToString, "0")
            nChanged = True
        End If
        If nDRHeader.MasterName <> nDRHeaderGhost.MasterName Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - Master name changed.", nDRHeaderGhost.MasterName.ToString, nDRHeader.MasterName.ToString, "0")
            nChanged = True
        End If
        If nDRHeader.CEName <> nDRHeaderGhost.CEName Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - Chief Engineer name changed.", nDRHeaderGhost.CEName.ToString, nDRHeader.CEName.ToString, "0")
            nChanged = True
        End If
        If nDRHeader.COName <> nDRHeaderGhost.COName Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - Chief Officer name changed.", nDRHeaderGhost.COName.ToString, nDRHeader.COName.ToString, "0")
            nChanged = True
        End If
        ' Positions use plain inequality, so any difference at all, however small, produces an
        ' entry for that coordinate.
        If nDRHeader.InitialLat <> nDRHeaderGhost.InitialLat Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - initial latitude changed.", nDRHeaderGhost.InitialLat.ToString, nDRHeader.InitialLat.ToString, "0")
            nChanged = True
        End If
        If nDRHeader.InitialLon <> nDRHeaderGhost.InitialLon Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - initial longitude changed.", nDRHeaderGhost.InitialLon.ToString, nDRHeader.InitialLon.ToString, "0")
            nChanged = True
        End If
        If nDRHeader.FinalLat <> nDRHeaderGhost.FinalLat Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - final latitude changed.", nDRHeaderGhost.FinalLat.ToString, nDRHeader.FinalLat.ToString, "0")
            nChanged = True
        End If
        If nDRHeader.FinalLon <> nDRHeaderGhost.FinalLon Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - final longitude changed.", nDRHeaderGhost.FinalLon.ToString, nDRHeader.FinalLon.ToString, "0")
            nChanged = True
        End If
        ' Distance follows the same exact comparison as the positions.
        If nDRHeader.Distance <> nDRHeaderGhost.Distance Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - distance changed.", nDRHeaderGhost.Distance.ToString, nDRHeader.Distance.ToString, "0")
            nChanged = True
        End If
        ' The whole old and new comment text is stored as the from and to values.
        If nDRHeader.Comments <> nDRHeaderGhost.Comments Then
            Call procLogInChangeDRHeader(nDRHeader.ItemStamp, "Daily Report header - comments changed.", nDRHeaderGhost.Comments.ToString, nDRHeader.Comments.ToString, "0")
            nChanged = True
        End If

        ' Completion is compared but never written to the audit log. A change in completion alone
        ' still marks the header for export.
        If nDRHeader.IsCompleted <> nDRHeaderGhost.IsCompleted Then
            nChanged = True
        End If
        ' Set when at least one compared field differs, completion included.
        If nChanged = True Then
            ' Only one export entry is created per call, however many fields changed. When nothing
            ' differs, no export entry is made.
            Dim nExportLogger As New clsExportLogger("_clsExDRHeader", nDRHeader.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", "", "")
            ' The export entry carries the type name "_clsExDRHeader", the header's ItemStamp and
            ' "E". It is saved only after all audit entries for this comparison have been written.
            Call nExportLogger.UpdateNewEntry(False)
        End If
    End Sub
    ''' <summary>
    ''' Each call creates and saves one entry, so entries appear in the order the caller checks
    ''' fields. LogDateTime is read from the clock on every call, so entries from one comparison may
    ''' carry slightly different times.
    ''' </summary>
    Private Sub procLogInChangeDRHeader(ElementItemStamp As String, ChangeDescription As String, FromValue As String, ToValue As String, PictureStatus As String)

        ' ElementNumber takes this object's own Number, not the header's. Every entry from one
        ' comparison therefore carries the same number, even when the header number itself
        ' changed.
        Dim nLogChangesItem As New clsLogChangesItem(_ConnectionString) With {.ElementItemStamp = ElementItemStamp,
            .ElementNumber = Number,
            .ElementDescription = ChangeDescription,
            .LogDateTime = Date.Now,
            .LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature,
            .LogUserPosition = frmZALVINIA.ZALVINIA.User.Position,
            .FromValue = FromValue,
            .ToValue = ToValue,
            .LogPicture = PictureStatus}
        ' The item is saved with False and an empty string and is not kept afterwards. Nothing is
        ' returned, so the caller cannot tell from this method whether the save succeeded.
        nLogChangesItem.UpdateNew(False, "")
    End Sub

End Class
