' Stand-in for the card gateway's customer vault that cEpn posts to, which cannot be had here.
' It listens on 127.0.0.1 only and keeps the vault in memory. From the form fields cEpn sends it
' adds a customer (customer_vault=add_customer) whose card number passes the Luhn check and has not
' expired, answering a customer_vault_id, and charges a known customer_vault_id any amount above 0
' up to the limit it is started with, answering a transactionid. Anything else is refused or
' declined with its own response_code and responsetext.
'
' Start: mono Gateway.exe PORT USERNAME PASSWORD LIMIT   (e.g. mono Gateway.exe 8400 demo secret 500)
Imports System.Globalization
Imports System.Net

Public Module Gateway

    Private ReadOnly Vault As New Dictionary(Of String, String)
    Private LastVaultId As Integer = 100000
    Private LastTransactionId As Integer = 500000

    Public Sub Main(ByVal args() As String)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Gateway stand-in on http://127.0.0.1:" & args(0) & "/")
        Dim limit As Decimal = Decimal.Parse(args(3), CultureInfo.InvariantCulture)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim body As String = New IO.StreamReader(context.Request.InputStream).ReadToEnd()
            Dim fields As New Dictionary(Of String, String)
            For Each pair In body.Split("&"c).Select(Function(p) p.Split("="c))
                fields(Uri.UnescapeDataString(pair(0))) = If(pair.Length > 1, Uri.UnescapeDataString(pair(1).Replace("+", " ")), "")
            Next
            Dim answer As String = Reply(fields, args(1), args(2), limit)
            Console.WriteLine(If(fields.ContainsKey("customer_vault"), "add customer", "charge") & ": " & answer)
            Dim bytes() As Byte = Text.Encoding.ASCII.GetBytes(answer)
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Function Reply(ByVal fields As Dictionary(Of String, String), ByVal username As String, ByVal password As String, ByVal limit As Decimal) As String
        Dim field = Function(name As String) If(fields.ContainsKey(name), fields(name), "")
        If field("username") <> username OrElse field("password") <> password Then
            Return "response=3&responsetext=Authentication Failed&response_code=300"
        End If

        If field("customer_vault") = "add_customer" Then
            Dim number As New String(field("ccnumber").Where(Function(c) Char.IsDigit(c)).ToArray())
            If number.Length < 13 OrElse Not PassesLuhn(number) Then
                Return "response=3&responsetext=Invalid Credit Card Number&response_code=300"
            End If
            Dim ccexp As String = field("ccexp")
            Dim month As Integer = If(ccexp.Length = 4 AndAlso ccexp.All(Function(c) Char.IsDigit(c)), CInt(ccexp.Substring(0, 2)), 0)
            If month < 1 OrElse month > 12 OrElse New Date(2000 + CInt(ccexp.Substring(2)), month, 1).AddMonths(1) <= Date.Today Then
                Return "response=3&responsetext=Invalid Expiration Date&response_code=223"
            End If
            LastVaultId += 1
            Vault(LastVaultId.ToString()) = number
            Return "response=1&responsetext=Customer Added&response_code=100&customer_vault_id=" & LastVaultId
        End If

        If Not Vault.ContainsKey(field("customer_vault_id")) Then
            Return "response=3&responsetext=Invalid Customer Vault Id&response_code=300"
        End If
        Dim amount As Decimal
        If Not Decimal.TryParse(field("amount"), NumberStyles.Number, CultureInfo.InvariantCulture, amount) OrElse amount <= 0 Then
            Return "response=3&responsetext=Invalid Amount&response_code=300"
        End If
        If amount > limit Then
            Return "response=2&responsetext=DECLINE&response_code=200"
        End If
        LastTransactionId += 1
        Return "response=1&responsetext=SUCCESS&response_code=100&transactionid=" & LastTransactionId
    End Function

    Private Function PassesLuhn(ByVal number As String) As Boolean
        Dim sum As Integer = 0
        For i As Integer = 0 To number.Length - 1
            Dim digit As Integer = AscW(number(number.Length - 1 - i)) - AscW("0"c)
            If i Mod 2 = 1 Then digit = If(digit * 2 > 9, digit * 2 - 9, digit * 2)
            sum += digit
        Next
        Return sum Mod 10 = 0
    End Function

End Module
