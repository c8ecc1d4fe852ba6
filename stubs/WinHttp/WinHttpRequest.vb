''' <summary>
''' Stand-in for the COM class WinHttp.WinHttpRequest.5.1 of Windows HTTP Services, which the Yahoo
''' downloads and NewCrumb make with CreateObject (Mono's CreateObject finds a class of the program
''' by its ProgId). It does the request with System.Net. As the COM class does, an HTTP error status
''' is no error: its body is the ResponseText; a request that gets no answer raises the error.
''' </summary>
<Runtime.InteropServices.ProgId("WinHttp.WinHttpRequest.5.1")>
Public Class WinHttpRequest

    Private richiesta As Net.HttpWebRequest
    Private risposta As Net.WebResponse
    Private testo As String
    Private asincrona As Boolean
    Private lavoro As Threading.Tasks.Task

    Public Sub Open(ByVal metodo As String, ByVal url As String, Optional ByVal async As Boolean = False)
        richiesta = CType(Net.WebRequest.Create(url), Net.HttpWebRequest)
        richiesta.Method = metodo
        asincrona = async
    End Sub

    ' HttpWebRequest takes these two headers only through their properties.
    Public Sub SetRequestHeader(ByVal nome As String, ByVal valore As String)
        Select Case LCase(nome)
            Case "if-modified-since" : richiesta.IfModifiedSince = Date.Parse(valore, Globalization.CultureInfo.InvariantCulture)
            Case "content-type" : richiesta.ContentType = valore
            Case Else : richiesta.Headers(nome) = valore
        End Select
    End Sub

    ' Opened asynchronously, the request goes on in the background until WaitForResponse.
    Public Sub Send()
        If asincrona Then lavoro = Threading.Tasks.Task.Run(AddressOf Ricevi) Else Ricevi()
    End Sub

    Public Function WaitForResponse() As Boolean
        Try
            lavoro.Wait()
        Catch ex As AggregateException
            Throw ex.InnerException
        End Try
        Return True
    End Function

    Private Sub Ricevi()
        Try
            risposta = richiesta.GetResponse()
        Catch ex As Net.WebException When ex.Response IsNot Nothing
            risposta = ex.Response
        End Try
        Using r As New IO.StreamReader(risposta.GetResponseStream())
            testo = r.ReadToEnd()
        End Using
    End Sub

    Public ReadOnly Property ResponseText As String
        Get
            If risposta Is Nothing Then Throw New InvalidOperationException("Nessuna risposta")
            Return testo
        End Get
    End Property

    Public Function GetResponseHeader(ByVal nome As String) As String
        If risposta Is Nothing OrElse risposta.Headers(nome) Is Nothing Then Throw New InvalidOperationException("Intestazione non trovata")
        Return risposta.Headers(nome)
    End Function

End Class
