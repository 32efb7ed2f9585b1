' Talks to a payment gateway through form-encoded HTTP POSTs, using the client code, password and
' service address given to the constructor. GetQcheckID stores a bidder's card in the gateway's
' customer vault and returns the vault id. ChargeBidderByQcheckID later charges an amount against
' that id. Both build the request body through the AddValueToRequest overloads and read the reply
' by splitting on "&" and "=", the charge path through the Get* helpers. Network and reply
' failures come back as the string "Error", but a bad ExpDate throws before GetQcheckID posts.
Imports System
Imports System.Net
Imports System.IO
Imports System.Windows.Forms

Public Class cEpn
    Private mClientCode As String = ""
    Private mPassword As String = ""
    Private msServiceAddress As String = ""

    ''' <summary>
    ''' Its full name, qCheck.cEpn+EpnException, is the text DAL.log searches a message for, and a
    ''' match skips the failure dialog and screenshot.
    ''' </summary>
    Public Class EpnException
        Inherits ApplicationException

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>
    ''' Probes a fixed public site rather than msServiceAddress, so it checks general internet
    ''' access; any exception from the request or response gives False.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean

        Dim objUrl As New System.Uri("http://www.google.com")

        ' Setup WebRequest
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create(objUrl)

        Dim objResp As System.Net.WebResponse
        Try

            ' Attempt to get response and return True
            objResp = objWebReq.GetResponse
            objResp.Close()
            objWebReq = Nothing
            Return True


        Catch ex As Exception
            ' Error, exit and return False
            objWebReq = Nothing
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Turns "" into Nothing so the caller leaves the field out; it relies on NoNulls having
    ''' already replaced DBNull values.
    ''' </summary>
    Private Function EmptyToNothingOrValue(ByVal bidder As DataRow, ByVal key As String) As String
        Dim s As String = bidder(key)
        If s = "" Then
            s = Nothing
        End If
        Return s
    End Function
    Public Function GetQcheckID(ByVal bidder As DataRow) As String
        Dim arrExp() As String
        Dim month, year As Short
        Dim monthText, privateKey, response As String
        Dim resultSplit(), request, arrTmp(), tmp As String
        Dim e As Exception
        '-------------------

        request = ""
        ' Nulls become "" (0 for Limit and Amount) before any field is read into the request.
        bidder = DAL.BidderOperations.NoNulls(bidder)

        Dim rsa As New RsaEncryption
        privateKey = My.Settings.Item("PrivateKey")
        month = 0
        year = 0
        ' ExpDate must be "month/year". For example "7/2025" gives month 7 and year 25, the last
        ' two digits of a 4-digit year, and then ccexp "0725". A value with no "/" or a
        ' non-numeric month throws here, outside any Try.
        arrExp = bidder("ExpDate").ToString.Split("/"c)
        month = arrExp(0)
        If arrExp(1).Length = 4 Then
            Short.TryParse(arrExp(1).Substring(2, 2), year)
        Else
            Short.TryParse(arrExp(1), year)
        End If

        AddValueToRequest("customer_vault", "add_customer", request)
        AddValueToRequest("username", mClientCode, request)
        AddValueToRequest("password", mPassword, request)
        AddValueToRequest("payment", "creditcard", request)


        monthText = month.ToString

        If monthText.Length = 1 Then monthText = "0" + monthText

        AddValueToRequest("ccexp", (monthText & year.ToString), request)
        ' A value over 20 characters is the RSA-encrypted Base64 form written by
        ' RsaEncryption.Encrypt, so it is decrypted with the PrivateKey setting before sending; a
        ' shorter value is sent as it is.
        If bidder("ccn").ToString.Length > 20 Then
            bidder("ccn") = rsa.Decrypt(bidder("ccn").ToString, privateKey)
        Else
            bidder("ccn") = bidder("ccn")
        End If

        ' A field that is empty in the row is left out of the request rather than sent blank.
        AddValueToRequestFromDataRow("ccnumber", request, bidder, "ccn")
        AddValueToRequestFromDataRow("firstname", request, bidder, "CardFName")
        AddValueToRequestFromDataRow("lastname", request, bidder, "CardLName")
        AddValueToRequestFromDataRow("address1", request, bidder, "StreetAddress")
        AddValueToRequestFromDataRow("address2", request, bidder, "StreetAddress2")
        AddValueToRequestFromDataRow("city", request, bidder, "City")
        AddValueToRequestFromDataRow("state", request, bidder, "State")
        AddValueToRequestFromDataRow("zip", request, bidder, "zipcode")
        AddValueToRequestFromDataRow("email", request, bidder, "email")
        AddValueToRequestFromDataRow("phone", request, bidder, "phone")

        ' Only the post is guarded, so a parse error below is not caught here. Any failure of the
        ' post, a refused connection or a timeout alike, shows the message and returns "Error".
        Try
            response = HttpUtilities.HttpPosterByPOST(msServiceAddress, request)
        Catch e
            MessageBox.Show("A network failure occoured with trying to process your request. Please check your internet connection and try again.")
            GetQcheckID = "Error"
            Exit Function
        End Try

        ' The reply is "key=value&...", and the first customer_vault_id entry decides.
        ' "customer_vault_id=42" gives "42", while an entry with no value or a second "=" gives
        ' "Error". A reply without the key also ends at "Error", and values are returned without
        ' URL decoding.
        resultSplit = response.Split("&"c)
        For Each tmp In resultSplit
            arrTmp = tmp.Split("="c)

            If arrTmp(0) = "customer_vault_id" Then
                If arrTmp.Count = 2 Then
                    GetQcheckID = arrTmp(1)
                    Exit Function
                End If
                GetQcheckID = "Error"
                Exit Function
            End If
        Next

        GetQcheckID = "Error"

    End Function
    ''' <summary>
    ''' Works like the three-argument AddValueToRequest but takes the value from the row and adds
    ''' nothing when it is empty.
    ''' </summary>
    Private Sub AddValueToRequestFromDataRow(ByVal NMIkeyName As String, ByRef existingString As String, ByRef dataRow As DataRow, ByVal dataRowKey As String)
        Dim value As String
        value = EmptyToNothingOrValue(dataRow, dataRowKey)
        If value <> Nothing Then
            If existingString.Length > 0 Then
                existingString = existingString & "&" & AddValueToRequest(NMIkeyName, value)
            Else
                existingString = AddValueToRequest(NMIkeyName, value)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends one escaped pair to the ByRef accumulator, putting "&amp;" in front only when the
    ''' string already has content, so the first pair has no leading separator.
    ''' </summary>
    Private Sub AddValueToRequest(ByVal NMIkeyName As String, ByVal value As String, ByRef existingString As String)
        If existingString.Length > 0 Then
            existingString = existingString & "&" & AddValueToRequest(NMIkeyName, value)
        Else
            existingString = AddValueToRequest(NMIkeyName, value)
        End If
    End Sub


    ''' <summary>
    ''' Both key and value are escaped, e.g. "a b" becomes "a%20b" and "&amp;" becomes "%26", so a
    ''' value cannot split into extra pairs.
    ''' </summary>
    Private Function AddValueToRequest(ByVal keyName As Object, ByVal value As Object) As String
        Return Uri.EscapeDataString(Convert.ToString(keyName)) + "=" + Uri.EscapeDataString(Convert.ToString(value))
    End Function
    Public Function ChargeBidderByQcheckID(ByVal qCheckID As String, ByVal ChargeAmount As Double) As String
        Dim data, response As String
        Dim arrContents() As String
        Dim e As System.Exception

        data = ""


        ' Any exception while building, posting or reading the reply, including a non-numeric
        ' response_code, jumps to FaildToSent and returns "Error".
        Try
            AddValueToRequest("username", mClientCode, data)
            AddValueToRequest("password", mPassword, data)
            ' The gateway reads a "." decimal point, whatever the machine's culture.
            AddValueToRequest("amount", ChargeAmount.ToString(Globalization.CultureInfo.InvariantCulture), data)
            AddValueToRequest("customer_vault_id", qCheckID, data)

            response = HttpUtilities.HttpPosterByPOST(msServiceAddress, data)

            arrContents = response.Split("&"c)
            ' With "response_code=100&transactionid=123" the result is "123". With
            ' "response_code=300&responsetext=Declined" it is "300-Declined", and a missing code
            ' gives "-Declined" because an empty Integer? prints as "".
            If IsSuccessful(arrContents) Then
                ChargeBidderByQcheckID = GetTransactionCode(arrContents)
            Else
                ChargeBidderByQcheckID = GetErrorCode(arrContents).ToString & "-" & GetErrorText(arrContents)
            End If
        Catch e
            GoTo FaildToSent
        End Try
        Exit Function

FaildToSent:
        Return "Error"
    End Function
    ''' <summary>
    ''' Returns Nothing when the key is absent, by falling off the end, or when its entry has no
    ''' single value; a non-numeric value throws from CType.
    ''' </summary>
    Public Function GetErrorCode(ByVal responseSubParts() As String) As Integer?
        Dim kvp() As String
        For Each resp In responseSubParts
            kvp = resp.Split("="c)
            If kvp(0) = "response_code" Then
                If kvp.Count = 2 Then
                    Return CType(kvp(1), Integer)
                Else
                    Return Nothing
                End If
            End If
        Next
    End Function
    Public Function GetErrorText(ByVal responseSubParts() As String) As String
        Dim kvp() As String
        For Each resp In responseSubParts
            kvp = resp.Split("="c)
            If kvp(0) = "responsetext" Then
                If kvp.Count = 2 Then
                    Return kvp(1)
                Else
                    Return Nothing
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Scans the same way for transactionid and returns Nothing when it is absent or malformed.
    ''' </summary>
    Public Function GetTransactionCode(ByVal responseSubParts() As String) As String
        Dim kvp() As String
        For Each resp In responseSubParts
            kvp = resp.Split("="c)
            If kvp(0) = "transactionid" Then
                If kvp.Count = 2 Then
                    Return kvp(1)
                Else
                    Return Nothing
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' "/" is floating-point division, so only a code of exactly 100 counts as success: 100 gives
    ''' 1.0, while 150 gives 1.5 and 200 gives 2.0.
    ''' </summary>
    Public Function IsSuccessful(ByVal responseSubParts() As String) As Boolean

        Return (GetErrorCode(responseSubParts) / 100) = 1
    End Function

    ''' <summary>
    ''' These three values become the username, the password and the POST target of every request
    ''' this instance sends.
    ''' </summary>
    Public Sub New(ByVal clientCode As String, ByVal password As String, ByVal serviceAddress As String)
        msServiceAddress = serviceAddress
        mClientCode = clientCode
        mPassword = password
    End Sub
End Class
