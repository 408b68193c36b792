' Counts open instances of each named frame in the shared Frames dictionary, so callers pass
' "Open" before showing a frame and "Close" when it goes away. A connectivity check tries an FTP
' login, and Dispose only sets a flag.
Imports DevExpress.DataProcessing
Imports System.Runtime.InteropServices

Partial Public Class clsZALVINIA
    Implements IDisposable

    Public Function ManageFrame(ByVal Mode As String, ByVal Name As String, ByVal MaxInstances As Integer, ByVal OpenMode As String) As Boolean

        Dim Result, FrameExists As Boolean
        Dim CurrentOpenedInstances, CurrentMaxInstances As Integer
        Dim Key As KeyValuePair(Of String, modCls.clsFrame)

        FrameExists = False

        For Each Key In Frames
            If Key.Key = Name Then
                FrameExists = True
            End If
        Next

        If FrameExists = True Then

            CurrentOpenedInstances = Frames.Item(Name).OpenedInstances
            CurrentMaxInstances = Frames.Item(Name).MaxInstances

            Select Case Mode
                Case "Open"
                    ' An existing frame uses its stored maximum, not the MaxInstances argument;
                    ' with maximum 2 and 2 open, Open returns False.
                    If CurrentOpenedInstances < CurrentMaxInstances Then
                        Frames.Item(Name).OpenedInstances += 1
                        Result = True
                    Else
                        Result = False
                    End If
                Case "Close"

                    Select Case CurrentOpenedInstances

                        ' Closing the last instance removes the entry, so the next Open re-creates
                        ' it with new settings; a count of 0 or below returns False.
                        Case Is > 1
                            Frames.Item(Name).OpenedInstances -= 1
                            Result = True
                        Case 1
                            Frames.Remove(Name)
                            Result = True
                        Case Else
                    End Select
            End Select

        Else

            ' Close on an unknown name returns False.
            If Mode = "Open" Then

                ' A new entry starts at one open instance without checking MaxInstances, so even a
                ' maximum of 0 allows this first open.
                Frames.Add(Name, New modCls.clsFrame(Name, MaxInstances, 1, OpenMode))
                Result = True

            End If

        End If

        Return Result

    End Function

    Public Function TestInternetConnection() As Boolean

        Dim Result As Boolean

        Result = False

        Dim cur As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Try
            ' Any exception from the connection attempt leaves the result False.
            If frmZALVINIA.ftpFTP.Connect(FTPServer, 21, FTPLogin, FTPPassword) = True Then
                Result = True
            Else
                Result = False
            End If
        Catch ex As Exception
        End Try

        ' The cursor is restored after the Try, so also after a failed connection.
        System.Windows.Forms.Cursor.Current = cur

        Return Result

    End Function


    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
        End If
        ' Nothing is released; the flag is only set.
        disposedValue = True
    End Sub

    ' Ce code est ajouté par Visual Basic afin d'implémenter correctement le modèle Pattern (Modèle) pour pouvoir supprimer des objets.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne modifiez pas ce code. Placez le code de nettoyage dans la fonction Dispose(disposing As Boolean) ci-dessus.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
