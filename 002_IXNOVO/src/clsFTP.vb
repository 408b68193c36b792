Imports System
Imports System.Net
Imports System.IO
Imports System.Text
Imports DevExpress.XtraEditors
Imports System.Collections.Generic

Public Class clsFTP
    Implements IDisposable

#Region "Fields"
    ''' <summary>
    ''' Root directory URI; ListFiles and TestConnection list this address rather than a per-call
    ''' one.
    ''' </summary>
    Private _TestURI As String
    Private _UserID As String
    Private _Password As String
    Private _IsPassive As Boolean
    Private _IsConnected As Boolean
    Private disposedValue As Boolean = False
#End Region

#Region "Properties"
    Public Property TestURI As String
        Get
            Return _TestURI
        End Get
        Set(value As String)
            _TestURI = value
        End Set
    End Property

    Public Property UserId As String
        Get
            Return _UserID
        End Get
        Set(value As String)
            _UserID = value
        End Set
    End Property

    Public Property Password As String
        Get
            Return _Password
        End Get
        Set(value As String)
            _Password = value
        End Set
    End Property

    Public Property IsPassive As Boolean
        Get
            Return _IsPassive
        End Get
        Set(value As Boolean)
            _IsPassive = value
        End Set
    End Property

    Public Property IsConnected As Boolean
        Get
            Return _IsConnected
        End Get
        Set(value As Boolean)
            _IsConnected = value
        End Set
    End Property

#End Region

#Region "Constructors and destructors"
    ''' <summary>
    ''' Passive defaults to False, so requests use active mode unless the caller asks otherwise; the
    ''' value is copied onto each request as UsePassive.
    ''' </summary>
    Sub New(RequestURI As String, UserID As String, Password As String, Optional Passive As Boolean = False)
        _TestURI = RequestURI
        _UserID = UserID
        _Password = Password
        _IsPassive = Passive
    End Sub
#End Region

#Region "Function and Methods"
    ' Download file from FTP server
    Public Function DownloadFile(RequestPathFileURI As String, DestinationPathFile As String, Owervrite As Boolean) As Integer
        Dim response As FtpWebResponse = Nothing
        Dim destinationStream As BinaryWriter = Nothing
        ' ValidateUri has already shown a message when it returns Nothing, so -1 is returned
        ' without a second one.
        Dim uri As Uri = ValidateUri(RequestPathFileURI)
        If uri Is Nothing Then Return -1
        Dim Request = CType(WebRequest.Create(uri), FtpWebRequest)
        Request.UsePassive = _IsPassive
        Request.Credentials = New NetworkCredential(UserId, Password)
        Request.Method = WebRequestMethods.Ftp.DownloadFile

        Try
            response = CType(Request.GetResponse(), FtpWebResponse)
            Debug.WriteLine("Stan: " & response.StatusDescription)
            Debug.WriteLine("Rozmiar pliku: " & response.ContentLength)

            ' FileMode.Create replaces any existing destination file; FileMode.CreateNew fails if it exists.
            Dim destinationFileStream = New FileStream(DestinationPathFile, If(Owervrite, FileMode.Create, FileMode.CreateNew))
            ' Closing the BinaryWriter also closes the FileStream under it, which is why only the
            ' writer is closed later.
            destinationStream = New BinaryWriter(destinationFileStream)
            Dim responseStream = response.GetResponseStream()
            ' Copies straight to the underlying stream, so the writer adds no framing and the file
            ' is a byte-for-byte copy of the server file.
            responseStream.CopyTo(destinationStream.BaseStream)

            ' The same objects are closed again in Finally; the early close only flushes the file
            ' before 1 is returned.
            If response IsNot Nothing Then response.Close()
            If destinationStream IsNot Nothing Then destinationStream.Close()

            Return 1
        Catch ex As Exception
            ' Also reached when Owervrite is False and the destination already exists, because
            ' FileMode.CreateNew throws then; a server error or a bad path gives the same message
            ' and 0.
            XtraMessageBox.Show("Cannot download ! File name or URI address - invalid.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return 0
        Finally
            If response IsNot Nothing Then response.Close()
            If destinationStream IsNot Nothing Then destinationStream.Close()
        End Try
    End Function

    ' Upload file from FTP server
    Public Function UploadFile(UploadedPathFile As String, DestinationPathFileURI As String) As Integer
        Dim uri As Uri = ValidateUri(DestinationPathFileURI)
        If uri Is Nothing Then Return -1
        ' Built from the original string; ValidateUri has already confirmed it parses as an ftp
        ' URI.
        Dim request = CType(WebRequest.Create(DestinationPathFileURI), FtpWebRequest)

        request.Credentials = New NetworkCredential(UserId, Password)
        request.Method = WebRequestMethods.Ftp.UploadFile
        request.UsePassive = _IsPassive
        If System.IO.File.Exists(UploadedPathFile) Then
            Try
                ' The whole local file is read into memory before the request stream is opened, so
                ' memory use grows with the file size.
                Dim fileContents As Byte() = File.ReadAllBytes(UploadedPathFile)
                Dim requestStream As Stream = request.GetRequestStream()
                Try
                    requestStream.Write(fileContents, 0, fileContents.Length)
                Finally
                    If requestStream IsNot Nothing Then
                        ' The upload is sent through the request stream, and the inner Finally
                        ' closes it even if Write throws; that exception still reaches the outer
                        ' Catch and returns 0.
                        requestStream.Close()
                        requestStream.Dispose()
                    End If
                End Try
                Return 1
            Catch ex As Exception
                XtraMessageBox.Show("Cannot upload ! File name or URI address - invalid.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Return 0
            End Try
        Else
            ' A missing local file is checked before any connection is made and returns 0, not -1.
            XtraMessageBox.Show("Cannot upload ! Uploadaed file not found.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return 0
        End If
    End Function

    ' Delete file from FTP server
    Public Function DeleteFile(DeletedPathFileURI As String) As Integer
        Dim uri As Uri = ValidateUri(DeletedPathFileURI)
        If uri Is Nothing Then Return -1

        ' UsePassive is not assigned here, so this request uses the FtpWebRequest default instead
        ' of _IsPassive.
        Dim request = CType(WebRequest.Create(DeletedPathFileURI), FtpWebRequest)
        request.Credentials = New NetworkCredential(UserId, Password)
        Try
            request.Method = WebRequestMethods.Ftp.DeleteFile
            ' GetResponse is what actually sends the delete command; the response is closed at
            ' once because only success or an exception matters.
            CType(request.GetResponse(), FtpWebResponse).Close()
            Return 1
        Catch ex As Exception
            XtraMessageBox.Show("Cannot delete ! File name or URI address - invalid.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return 0
        End Try
    End Function

    ' List of files on the FTP server
    Public Function ListFiles() As List(Of String)
        Dim results As New List(Of String)
        Dim uri As Uri = ValidateUri(_TestURI)
        ' An invalid root URI yields an empty list, the same result as an empty directory.
        If uri Is Nothing Then Return results
        Dim request = CType(WebRequest.Create(uri), FtpWebRequest)
        request.UsePassive = _IsPassive
        request.Credentials = New NetworkCredential(UserId, Password)
        request.Method = WebRequestMethods.Ftp.ListDirectory
        Dim response As FtpWebResponse = Nothing
        Dim responseStream As Stream = Nothing
        Dim reader As StreamReader = Nothing
        Dim line = ""
        Dim readline As String = ""
        Try
            response = CType(request.GetResponse(), FtpWebResponse)
            Debug.WriteLine("State" & response.StatusDescription)

            responseStream = response.GetResponseStream()
            reader = New StreamReader(responseStream, System.Text.Encoding.UTF8)

            Do
                readline = reader.ReadLine
                ' Skips the "." and ".." entries some servers include in a listing.
                If readline <> "" AndAlso readline <> "." And readline <> ".." Then
                    line = readline
                    results.Add(line)
                End If
            Loop Until readline = ""

            If reader IsNot Nothing Then reader.Close()
            If response IsNot Nothing Then response.Close()
            Return results
        Catch ex As Exception
            XtraMessageBox.Show("Root directory - invalid or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            ' Entries read before the exception stay in the list, so a failure can return a
            ' partial listing.
            Return results
        Finally
            If reader IsNot Nothing Then reader.Close()
            If response IsNot Nothing Then response.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when a listing line equals TestFile exactly; the file name is passed
    ''' without a path, since listing lines are compared whole.
    ''' </summary>
    Public Function TestConnection(TestFile As String) As Boolean
        Dim uri As Uri = ValidateUri(_TestURI)
        If uri Is Nothing Then Return False
        Dim request = CType(WebRequest.Create(uri), FtpWebRequest)
        request.UsePassive = _IsPassive
        request.Credentials = New NetworkCredential(UserId, Password)
        request.Method = WebRequestMethods.Ftp.ListDirectory
        Dim response As FtpWebResponse = Nothing
        Dim responseStream As Stream = Nothing
        Dim reader As StreamReader = Nothing
        Dim result = False
        Dim readline As String = ""
        Try
            response = CType(request.GetResponse(), FtpWebResponse)
            Debug.WriteLine("State" & response.StatusDescription)

            responseStream = response.GetResponseStream()
            reader = New StreamReader(responseStream, Encoding.UTF8)

            Do
                readline = reader.ReadLine
                ' The loop keeps reading after a match so the whole listing is consumed before the
                ' response is closed.
                If readline <> "" AndAlso readline = TestFile Then result = True
            Loop Until readline = ""

            Return result
        Catch ex As Exception
            ' Connection and login errors show no message here and simply give False; only an
            ' invalid URI shows one, from ValidateUri.
            Return False
        Finally
            If reader IsNot Nothing Then reader.Close()
            If response IsNot Nothing Then response.Close()
        End Try
    End Function

    ' FTP Uri Validation
    Private Function ValidateUri(ByVal uriText As String) As Uri
        Dim uri As Uri = Nothing
        Try
            ' New Uri throws for relative, empty or Nothing text, and the bare Catch turns each of
            ' these into Nothing.
            uri = New Uri(uriText)
            ' Rejects valid URIs with other schemes, such as http, because FtpWebRequest needs
            ' ftp.
            If uri.Scheme <> Uri.UriSchemeFtp Then
                uri = Nothing
            End If
        Catch
            uri = Nothing
        End Try
        If uri Is Nothing Then
            XtraMessageBox.Show("FTP server address not found.")
        End If
        Return uri
    End Function

#End Region

#Region "Disposable part"

    ''' <summary>
    ''' The class holds no unmanaged resources or open connections between calls, so disposing only
    ''' sets the flag.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in 'Dispose(disposing As Boolean)' method
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
