Imports System
Imports System.Net
Imports System.IO
Imports System.Text

Public Module Translations
    ''' <summary>
    ''' Errors are never thrown to the caller; any failure returns text starting with "An error
    ''' occurred: ".
    ''' </summary>
    Public Function WRequest(ByVal URL As String, ByVal method As String, ByVal Trans_Strg As String) As String          'This function submits request for translations from google translate

        Dim responseData As String = ""
        Try

            Dim hwrequest As HttpWebRequest = CType(WebRequest.Create(URL), HttpWebRequest) 'Create link including both the URL data and the string data taken from the user
            hwrequest.Accept = "*/*"
            hwrequest.AllowAutoRedirect = True
            hwrequest.UserAgent = "Mozilla/5.0 (Windows; U; Windows NT 6.0; en-US; rv:1.9.2.2) Gecko/20100316 Firefox/3.6.2 (.NET CLR 3.5.30729)"
            hwrequest.Timeout = 60000
            hwrequest.Method = method
            If hwrequest.Method = "POST" Then
                hwrequest.ContentType = "application/x-www-form-urlencoded"
                Dim encoding As New UTF8Encoding
                Dim to_language As String = "en"
                ' Source is fixed to Japanese (sl=ja) and target to English. The text is
                ' form-encoded, so spaces become '+'.
                Dim poststring As String = "js=y&prev=_t&hl=ja&ie=UTF-8&layout=1&eotf=1&text=" + WebUtility.UrlEncode(Trans_Strg) + "+&file=&sl=ja&tl=" + to_language
                Dim postByteArray() As Byte = encoding.GetBytes(poststring)

                ' Length is the UTF-8 byte count, not the character count. For example, two
                ' Japanese characters take 6 bytes.
                hwrequest.ContentLength = postByteArray.Length
                Dim postStream As Stream = hwrequest.GetRequestStream()
                postStream.Write(postByteArray, 0, postByteArray.Length)
                postStream.Close()
            End If

            Dim hwresponse As HttpWebResponse = CType(hwrequest.GetResponse(), HttpWebResponse)

            ' On a non-OK status the data stays empty, so the marker search below fails and the
            ' error message is returned.
            If hwresponse.StatusCode = HttpStatusCode.OK Then
                Dim responseStream As StreamReader = _
                  New StreamReader(hwresponse.GetResponseStream())
                responseData = responseStream.ReadToEnd()
            End If
            hwresponse.Close()

            Dim lookup As String
            lookup = "onmouseout=""this.style.backgroundColor='#fff'"      'This text is found at the beginning of the transaltion results 
            Dim startPos = responseData.IndexOf(lookup)          'marks the start of the translations results
            Dim respsubstring As String = responseData.Substring(startPos)   'The first range defined
            ' If this marker is missing, EOR is -1, Substring fails, and the error message is
            ' returned.
            Dim EOR = respsubstring.IndexOf("</span></span></div></div><div id=spell-place-holder style=""display:none""></div><div id=gt-res-tools>")             'This seems to be the marker at the end of the Translations
            Dim newsub As String = respsubstring.Substring(0, EOR) 'The second range thus defined

            ' Removes the marker plus its closing quote and '>' so that only the result text and
            ' tags remain.
            responseData = newsub.Replace(lookup + """>", "")       'Clean up
            responseData = System.Text.RegularExpressions.Regex.Replace(responseData, "<[^>]*>", "")
            responseData = System.Text.RegularExpressions.Regex.Replace(responseData, "<span title=[^>]*'""", "")


        Catch ex As Exception
            responseData = "An error occurred: " + ex.Message


        End Try
        Return responseData
    End Function

    Public Function TranslateText(ByVal input As String, ByVal languagePair As String) As String

        Dim url As [String] = String.Format("http://www.google.com/translate_t?hl=en&ie=UTF8&text={0}&langpair={1}", WebUtility.UrlEncode(input), languagePair)
        Dim webClient As New WebClient
        webClient.Encoding = System.Text.Encoding.UTF8
        Dim result As String = webClient.DownloadString(url)
        ' Starts 22 characters past "id=result_box" and keeps at most 478 characters. Math.Min
        ' keeps the length within the page.
        If result.IndexOf("id=result_box") < 0 Then Throw New InvalidOperationException("Translation result not found in response.")
        result = result.Substring(result.IndexOf("id=result_box") + 22, Math.Min(478, result.Length - (result.IndexOf("id=result_box") + 22)))         'Clean out unwanted text before translation
        ' Unlike WRequest, failures here are not caught and reach the caller.
        result = result.Substring(0, result.IndexOf("</div"))         'Clean out unwanted text after translation
        Return result
    End Function

End Module
