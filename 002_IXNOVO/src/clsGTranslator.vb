' Sends text to a web translation service and reads the translation out of its JSON reply. The
' constructor that takes languages and text calls Gtranslate at once and keeps the result in
' OutputString. TranslateSingle uses the language and text fields already set. Both methods set
' IsTranslated to show whether any text came back, and on any failure they return a fixed message
' instead of throwing.
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports System.Text

Public Class clsGTranslator
    Public IsTranslated As Boolean = False
    Public InputLanguage As String = "", OutputLanguage As String = "", InputString As String = "", OutputString As String = ""
    ' The translation service's address; the IXNOVO_TRANSLATOR_URL environment variable may name another.
    Private Shared ReadOnly ServiceAddress As String = If(Environment.GetEnvironmentVariable("IXNOVO_TRANSLATOR_URL"), "https://translate.googleapis.com/translate_a/single")

    Public Sub New()

    End Sub


    Public Sub New(InputLanguage As String, OutputLanguage As String, InputString As String)
        Me.InputLanguage = InputLanguage
        Me.OutputLanguage = OutputLanguage
        Me.InputString = InputString
        Me.OutputString = Gtranslate(InputString, InputLanguage, OutputLanguage)

    End Sub


    ''' <param name="tolangid">pt-BR, en-BR</param>
    Public Function Gtranslate(inputtext As String, fromlangid As String, tolangid As String) As String
        Dim translate As String = ""
        Dim client As New WebClient()
        client.Encoding = Encoding.UTF8
        Try
            ' sl=auto lets the service detect the source language, so fromlangid only fills the hl
            ' parameter; Nothing input is sent as an empty string.
            Dim jsonString = client.DownloadString(ServiceAddress & "?client=gtx&sl=auto" & "&tl=" & tolangid & "&hl=" & fromlangid & "&dt=t&dt=bd&dj=1&source=icon&q=" & Uri.EscapeDataString(If(inputtext, "")) & "&time.sleep(2)")
            Dim jObj As JObject = JObject.Parse(jsonString)
            ' Only the first sentence entry is read, so text the service splits into several
            ' sentences yields just its first part here.
            Dim finalresult As String = jObj.SelectToken("sentences[0]").SelectToken("trans").ToString()
            translate = finalresult
            IsTranslated = True
        Catch ex As Exception
            ' Any failure here, whether network, parse or missing token, ends up in this message
            ' with IsTranslated False.
            translate = "To many translations"
            IsTranslated = False
        Finally
            client.Dispose()
        End Try
        Return translate
    End Function
    Public Function TranslateSingle() As String
        Dim translate As String = ""
        Dim client As New WebClient()
        client.Encoding = Encoding.UTF8
        Try
            Dim jsonString = client.DownloadString(ServiceAddress & "?client=dict-chrome-ex&sl=auto" & "&tl=" + OutputLanguage + "&hl=" + InputLanguage & "&dt=t&dt=bd&dj=1&source=icon&q=" + Uri.EscapeDataString(If(InputString, "")))
            Dim jObj As JObject = JObject.Parse(jsonString)
            Dim finalresult As String = ""
            Dim index = 0
            Dim indexstring As String = ""
            ' IsTranslated is reset so that it turns True only once at least one sentence has been
            ' read.
            IsTranslated = False
            Do
                indexstring = "sentences[" + index.ToString() + "]"
                Try
                    ' SelectToken gives Nothing for a missing index, and the call on it throws,
                    ' which ends the loop. With two sentences, for example, indexes 0 and 1 are
                    ' joined and index 2 exits.
                    finalresult = jObj.SelectToken(indexstring).SelectToken("trans").ToString()
                    translate += finalresult
                    IsTranslated = True
                Catch ex As Exception
                    Exit Do
                End Try
                index += 1
            Loop While (index <= 1000)
        Catch ex As Exception
            translate = "To many translations"
            IsTranslated = False
        Finally
            client.Dispose()
        End Try
        Return translate
    End Function
End Class
