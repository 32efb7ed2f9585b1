Imports System.Net
Imports System.IO
Imports System.Xml

''' <summary>
''' Helper methods that send HTTP requests to a url and return the results.
	''' </summary>
Public Class HttpUtilities

	''' <summary>
	''' The request goes out as a GET with the parameters as its query, and the body is read
	''' back as text. The response is closed once read, which frees its connection.
	''' </summary>
	Public Shared Function HttpPosterByGET(ByVal requestUrl As String, ByVal parameters As String) As String
		Dim response As String = Nothing
		Dim request As WebRequest = WebRequest.Create(If(parameters = "", requestUrl, requestUrl & "?" & parameters))
		Using webResponse As WebResponse = request.GetResponse()
			Dim streamReader As New StreamReader(webResponse.GetResponseStream())
			response = streamReader.ReadToEnd()
		End Using
		Return response
	End Function

#Region "Http Post Functions"

	''' <summary>
	''' Description: Http Posting function for VB.NET
	''' Post and return output based on a URL, this function will post any (urlencoded) parameters
	''' 
	''' </summary>
	''' <param name="requestUrl">Url of request program</param>
	''' <param name="parameters">List of URL parameters in the key and value presentation, urlencoded and separated by “&”, 
	''' for example: "op=submit&amp;newpass=536ld3f&amp;type=401full"</param>
	''' <returns>Returned string from posting to the request program</returns>
	Public Shared Function HttpPosterByPOST(ByVal requestUrl As String, ByVal parameters As String) As String
		' parameters: name1=value1&name2=value2 

		Dim httpWResp As HttpWebResponse
		Dim httpWReq As HttpWebRequest
		Dim result As String = ""
		Dim writer As StreamWriter = Nothing
		Dim reader As StreamReader

		httpWReq = DirectCast(WebRequest.Create(requestUrl), HttpWebRequest)
		httpWReq.Method = "POST"
		' Counts characters, which matches bytes only for ASCII text such as url-encoded
		' pairs: "a=1&b=2" is 7.
		httpWReq.ContentLength = parameters.Length
		httpWReq.ContentType = "application/x-www-form-urlencoded"
		' Only failures while opening or writing the body become EpnException; errors from
		' GetResponse come back as WebException.
		Try
			writer = New StreamWriter(httpWReq.GetRequestStream())
			writer.Write(parameters)
		Catch ex As Exception
			Throw New cEpn.EpnException(ex.Message)
		Finally
			' Closing the writer flushes the body and ends the request stream, which must
			' happen before GetResponse.
			If writer IsNot Nothing Then
				writer.Close()
			End If
		End Try

		httpWResp = DirectCast(httpWReq.GetResponse(), HttpWebResponse)
		reader = New StreamReader(httpWResp.GetResponseStream())
		result = reader.ReadToEnd()
		reader.Close()

		Return result
	End Function

	Public Shared Function HttpPosterAsXml(ByVal requestUrl As String) As XmlDocument
		Dim xmlDoc As XmlDocument

		Dim request As WebRequest = WebRequest.Create(requestUrl)
		Dim webResponse As WebResponse = request.GetResponse()
		xmlDoc = New XmlDocument
		' No resolver, so DTDs and external entities named in the reply are not fetched.
		xmlDoc.XmlResolver = Nothing
		xmlDoc.Load(webResponse.GetResponseStream())
		webResponse.Close()

		Return xmlDoc
	End Function

#End Region

End Class
