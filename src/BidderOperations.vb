' Keeps a bidder table in the CSV file qCheck.DB under the install path and reads and rewrites it
' through CSVData. Most methods load their own fresh copy of the file, query its first table with
' LINQ, and save the whole table back with SaveAsCSV after a change, so no state is kept between
' calls. Imports and merges turn CSV lines or rows from another database into new rows. They skip
' bidders already present and stamp each added row with a new GUID. Exports write the table sorted
' by BidNum then OrderNo, with a .bak copy guarding the previous file. Bid number allocation also
' keeps a counter in settings.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Transactions

Public Class BidderOperations

#Region ":: Functions ::"
#Region "Module functions"

    ''' <summary>
    ''' Changes only the first row whose column 1 equals the bidder number. It resets column 2 to
    ''' "1", marks column 10 "NOQC", blanks the payment, card-name and check columns, saves the file
    ''' and returns True. It returns False without saving when no row matches. A cleared row has
    ''' column 10 not "QC" and column 5 empty, so DeleteBiddersExceptQcOrNoQcheckID would remove it.
    ''' </summary>
    Function ClearPaymentInfo(ByVal Biddernumber As Integer) As Boolean
        Dim MyCSV As New CSVData
        MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
        Dim bdrs As List(Of DataRow) = (From b In MyCSV.CSVDataSet.Tables(0)
                                       Select b).ToList()
        For Each bdr In bdrs
            If bdr.Item(1) = Biddernumber Then
                bdr(2) = "1"
                bdr(5) = Nothing
                bdr(6) = Nothing
                bdr(7) = Nothing
                bdr(8) = Nothing
                bdr(10) = "NOQC"
                bdr(13) = Nothing
                bdr(14) = Nothing
                bdr(23) = Nothing
                bdr(24) = Nothing
                bdr(25) = Nothing
                bdr(26) = Nothing
                bdr(27) = Nothing
                bdr(28) = Nothing
                bdr(29) = Nothing
                ' The save and return sit inside the loop, so later rows with the same bidder
                ' number are left as they were.
                MyCSV.SaveAsCSV(GetInstallPath() & "\qCheck.DB")
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Returns how many rows share the bidder number in the BidNum column, or 0 when there are
    ''' none.
    ''' </summary>
    Function GetBidderCount(ByVal biddernumber As Integer) As Integer
        Dim MyCSV As New CSVData
        MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
        Dim retval As Integer = (From b In MyCSV.CSVDataSet.Tables(0)
                                 Where b.Item("BidNum") = biddernumber
                                 Select b).Count
        Return retval
    End Function

    ''' <summary>
    ''' Returns every row. Each row has had its DBNull values replaced by NoNulls.
    ''' </summary>
    Function GetBidders() As List(Of DataRow)
        Dim MyCSV As New CSVData
        MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
        Dim retval As List(Of DataRow) = (From b In MyCSV.CSVDataSet.Tables(0)
                                Select b).ToList()
        ' Assigning to the loop variable does not change the list. NoNulls edits the row itself,
        ' though, so each row in retval still ends up without DBNull values.
        For Each bidder In retval
            bidder = NoNulls(bidder)
        Next
        Return retval
    End Function
    ''' <summary>
    ''' Unlike the parameterless overload, these rows are returned with any DBNull values left in
    ''' place.
    ''' </summary>
    Function GetBidders(ByVal BidderNumber As Integer) As List(Of DataRow)
        Dim MyCSV As New CSVData
        MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
        Dim retval As List(Of DataRow) = (From b In MyCSV.CSVDataSet.Tables(0)
                                Where b.Item("BidNum") = BidderNumber
                                Select b).ToList()
        Return retval
    End Function
    ''' <summary>
    ''' Prefix search: InStr returns 1 only when LastName starts the stored name, and
    ''' CompareMethod.Text ignores case. "SMI" matches "Smith" but not "Goldsmith", where InStr
    ''' gives 5. An empty LastName makes InStr return 1, so every row is returned.
    ''' </summary>
    Function GetBidders(ByVal LastName As String) As List(Of DataRow)
        '' Check if this is needed.
        Dim MyCSV As New CSVData
        MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
        Dim retval As List(Of DataRow) = (From b In MyCSV.CSVDataSet.Tables(0)
                        Where InStr(b.Item("LastName").ToString(), LastName, CompareMethod.Text) = 1 Select b).ToList()
        Return retval
    End Function
    ''' <summary>
    ''' An Integer argument selects this BidNum lookup, while a String argument selects the DBID
    ''' overload further down. Returns the first row with that bid number, or Nothing when none
    ''' matches or when loading or comparing throws.
    ''' </summary>
    Function GetBidder(ByVal BidNo As Integer) As DataRow
        Try
            Dim MyCSV As New CSVData
            MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
            Return (From b In MyCSV.CSVDataSet.Tables(0) Where b.Item("BidNum") = BidNo).FirstOrDefault()
        Catch
            Return Nothing
        End Try

    End Function

    Function GetNextBidNumber() As Integer
        Dim MyCSV As New CSVData
        MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
        ' Val sorts numerically. With bid numbers "9" and "10", a text sort would put "9" first,
        ' but here 10 is found and 11 is proposed.
        Dim bdr As DataRow = (From b In MyCSV.CSVDataSet.Tables(0) Order By Val(b.Item("BidNum")) Descending).FirstOrDefault()
        Dim x As Integer = 0
        If bdr Is Nothing Then
            x = 1
        Else
            x = bdr.Item("BidNum") + 1
        End If
        ' The stored AutoBidNumber acts as a floor. If the highest row is 60 and the setting is
        ' 50, the result is 61 and the setting is saved as 61. If the highest row is 41, the
        ' result is the setting's 50 unchanged, so repeated calls return 50 until a higher bid
        ' number is saved.
        If x > DAL.SettingOperations.Settings.AutoBidNumber Then
            DAL.SettingOperations.Settings.AutoBidNumber = x
            DAL.SettingOperations.SaveGeneralSettings()
        Else
            x = DAL.SettingOperations.Settings.AutoBidNumber
        End If
        Return x
    End Function
    ''' <summary>
    ''' Members count up from BidNo = 0 in declaration order, so Address is 14 and ZipCode is 17.
    ''' </summary>
    Public Enum CheckCardListEnum
        BidNo = 0
        OrderNo
        FirstName
        LastName
        qCheckID
        CardType
        Last4
        ExpDate
        [Limit]
        Status
        Amount
        Result
        CardLastName
        CardFirstName
        Address
        City
        State
        ZipCode

    End Enum

    ''' <summary>
    ''' Positions of fields in a line split by DecodeCSV during ImportBidders. They run 0 to 18,
    ''' then Email jumps to 21, which leaves 19 and 20 for the Country and Phone fields that
    ''' ExportBidders writes. RouteNumber through TableSponsor are then 22 to 25, matching the
    ''' 26-column ExportBidders header.
    ''' </summary>
    Public Enum BidderCsvEnum
        BidNum = 0
        BidNum2
        FirstName
        LastName
        qCheckID
        MyCard
        Last4
        ExpDate
        MyLimit
        Status
        Amount
        MyResult
        CardLName
        CardFName
        Address
        Address2
        City
        State
        ZipCode
        Email = 21
        RouteNumber
        AccountNumber
        CheckNumber
        TableSponsor

    End Enum

#End Region
#Region "Other stuff"
    ''' <summary>
    ''' Splits one CSV line into its field values. Every field is captured into the same named group
    ''' "value", and that group's Captures list keeps them in order. A field is either quoted, where
    ''' a doubled quote stands for one quote and commas are allowed, or an unquoted run without
    ''' commas or quotes. Spaces or tabs may come after a comma only before a quoted field. Example:
    ''' a,"b ""c""", gives a, b "c" and an empty third value.
    ''' </summary>
    Public Shared Function DecodeCSV(ByVal strLine As String) As String()
        Dim sPattern As String = "^" &
            "(?:""(?<value>(?:""""|[^""\f\r])*)""|(?<value>[^,\f\r""]*))" &
            "(?:,(?:[ \t]*""(?<value>(?:""""|[^""\f\r])*)""|" &
            "(?<value>[^,\f\r""]*)))*" &
            "$"
        ' A line that cannot match, such as ab"c with a quote inside an unquoted field, falls
        ' through to the exception.
        Dim m As Match = Regex.Match(strLine, sPattern)
        If m.Success Then
            Dim g As Group = m.Groups("value")
            Dim nCaptures As Integer = g.Captures.Count
            ' A match always captures at least the first field, so nCaptures is at least 1. An
            ' empty line yields one empty string.
            Dim sArray(nCaptures - 1) As String
            For i As Integer = 0 To nCaptures - 1
                Dim c As Capture
                c = g.Captures(i)
                sArray(i) = c.Value
                ' The pattern captures the inside of a quoted field with its quotes still doubled,
                ' so they are collapsed here.
                sArray(i) = sArray(i).Replace("""""", """")
            Next
            Return sArray
        Else
            ' ImportBidders does not catch this per line, so one bad line ends the whole import in
            ' its Catch block.
            Throw New ApplicationException(
            "Bad CSV line: " & strLine)
        End If
    End Function

    ''' <summary>
    ''' Adds the bidders from a CSV file that has a header line. Existing bidder numbers are
    ''' skipped, and the database is optionally emptied first. Text fields are uppercased with
    ''' commas removed. Each accepted row gets a fresh GUID, is appended to the loaded table and
    ''' saved. Returns "" or, for a manual import, a count message; on failure it returns the
    ''' exception text. Progress is shown only when OwnerForm is given.
    ''' </summary>
    Function ImportBidders(ByVal sPath As String, Optional ByVal bClearExisting As Boolean = False, Optional ByRef OwnerForm As Form = Nothing, Optional ByVal bManualImport As Boolean = False) As String
        Dim mypbfrm As frmProgress = Nothing
        Dim sr As StreamReader = Nothing
        Dim res As Boolean = False
        Dim MyCSV As CSVData
        Dim ImportCount As Integer = 0
        Dim retMsg As String = ""

        ' The confirmation applies only to manual imports onto a non-empty table. Answering No
        ' returns "" before the source file is opened.
        If bManualImport Then
            Dim existing As List(Of DataRow) = GetBidders()
            If existing.Count > 0 Then
                If MsgBox("The qCheck Utility currently has " & existing.Count & " bidders." & Environment.NewLine &
                          "Do you wish to import additional bidders?", MsgBoxStyle.YesNo, "Import Confirmation") = MsgBoxResult.No Then
                    Return ""
                End If
            End If
        End If

        ' Load the database
        MyCSV = New CSVData
        Try
            MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)

            ' open the specified csv file
            If Not File.Exists(sPath) Then
                ' res is still False here, so the Finally block does not save.
                Return "File " & sPath & " Does Not Exist"
            End If
            ' Get the correct amount of rows to show progress and count New vs update bidders.
            sr = New StreamReader(sPath)
            ' Starting at -1 leaves the header out of the count: a header plus 10 data lines gives
            ' 10.
            Dim progressrows As Integer = -1
            While sr.Peek > -1
                progressrows += 1
                sr.ReadLine()
            End While
            sr.Close()
            If Not OwnerForm Is Nothing Then
                mypbfrm = New frmProgress(progressrows)
                mypbfrm.Show(OwnerForm)
                mypbfrm.UpdateProgress(0, "Importing Bidders")
            End If
            Dim myprogress As Integer = 0
            ' The counting pass consumed the file, so it is reopened from the top for the real
            ' read.
            sr = New StreamReader(sPath)
            ' read the header
            sr.ReadLine()

            ' Begin the transaction
            Using TheScope As TransactionScope = DAL.Transaction
                ' The emptied database is loaded again, so its old rows are neither matched nor
                ' saved back.
                If bClearExisting Then DeleteAllBidders() : MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)

                While sr.Peek > -1
                    ' Read a line
                    myprogress += 1
                    ' myprogress counts every data line read, skipped ones included, so it serves
                    ' as the line number in the messages below.
                    If mypbfrm IsNot Nothing Then mypbfrm.UpdateProgress(myprogress, "Importing Bidders")
                    Dim vals As String() = DecodeCSV(sr.ReadLine())

                    ' The highest position read below is AccountNumber at 23, so any line passing
                    ' this check supplies every field used.
                    If vals.Length < 25 Then
                        MsgBox("Missing Column in Line " & myprogress.ToString() & " Bidder number: " & vals(0).ToString() &
                               ". There are only " & vals.Count & " Columns when 26 are expected", MsgBoxStyle.Exclamation, "skipping bidder")
                        Continue While
                    End If

                    ' The count includes lines passing the length check that are later skipped as
                    ' existing or for a bad state, so the final message can exceed the rows added.
                    ImportCount += 1

                    ' Get the values
                    Dim bidNum As String = vals(0)

                    ' Look for the row
                    Dim bdr2 = (From b In MyCSV.CSVDataSet.Tables("Bidders")
                                       Where b.Item(1).ToString = bidNum Select b).FirstOrDefault()

                    ' The match compares the text of column 1 with the first field exactly, so "5"
                    ' and "05" count as different bidders.
                    If bdr2 IsNot Nothing Then
                        ' The bidder already exists, skip it
                        Continue While
                    End If

                    ' create the bidder
                    bdr2 = NewBidder()
                    With bdr2
                        ' Guid.Empty marks the row as not yet stored. It is swapped for a new GUID
                        ' just before the row is appended.
                        .Item(0) = Guid.Empty
                        .Item(1) = vals(BidderCsvEnum.BidNum)
                        ' Looks at a fresh load of the file for rows with this bid number and
                        ' takes their highest column 2. The selected values are Objects, so Max of
                        ' none gives Nothing. In that case the file's BidNum2 is used; otherwise
                        ' numbering continues, for example from 4 to 5.
                        Dim counter = (From bdr In GetBidders() Where bdr.Item(1) = bdr2.Item(1) Select bdr.Item(2)).Max()
                        If counter = Nothing Then
                            .Item(2) = vals(BidderCsvEnum.BidNum2)
                        Else
                            .Item(2) = counter + 1
                        End If
                        .Item(26) = ""
                        ' Text fields are uppercased and stripped of commas throughout, while
                        ' ExpDate below is stored exactly as given.
                        .Item(7) = vals(BidderCsvEnum.Last4).ToUpper().Replace(",", "")
                        .Item(21) = ""
                        .Item(22) = ""
                        .Item(30) = ""
                        .Item(28) = ""
                        .Item(29) = ""
                        .Item(25) = ""
                        .Item(5) = vals(BidderCsvEnum.qCheckID).ToUpper().Replace(",", "")
                        .Item(6) = vals(BidderCsvEnum.MyCard).ToUpper().Replace(",", "")
                        .Item(8) = vals(BidderCsvEnum.ExpDate)
                        .Item(23) = vals(BidderCsvEnum.RouteNumber).ToUpper().Replace(",", "")
                        .Item(27) = ""
                        Dim ccnfull As String = vals(BidderCsvEnum.AccountNumber).ToUpper().Replace(",", "")
                        ' Only the last four characters are kept, so "123456789" becomes "6789".
                        ' Values of four characters or fewer are kept whole.
                        If ccnfull.Length > 4 Then ccnfull = ccnfull.Substring(ccnfull.Length - 4, 4) ' Only get last 4
                        .Item(24) = ccnfull
                        .Item(10) = vals(BidderCsvEnum.Status).ToUpper().Replace(",", "")
                        ' A property passed ByRef is copied back after the call, so the column
                        ' receives the parsed Double. A failed parse writes 0, because TryParse
                        ' sets its output to 0 on failure.
                        Double.TryParse(vals(BidderCsvEnum.MyLimit), .Item(9))
                        Double.TryParse(vals(BidderCsvEnum.Amount), .Item(11))
                        .Item(12) = vals(BidderCsvEnum.MyResult).ToUpper().Replace(",", "")
                        .Item(13) = vals(BidderCsvEnum.CardLName).ToUpper().Replace(",", "")
                        .Item(14) = vals(BidderCsvEnum.CardFName).ToUpper().Replace(",", "")
                    End With

                    With bdr2
                        ' store remainder of info
                        .Item(3) = vals(BidderCsvEnum.FirstName).ToUpper().Replace(",", "")
                        .Item(4) = vals(BidderCsvEnum.LastName).ToUpper().Replace(",", "")
                        ' NewBidder leaves column 15 as "", so any non-empty address passes this
                        ' test and is stored with Address2. With an empty address in the file the
                        ' test fails, and Address2 keeps its blank default.
                        If bdr2.Item(15) <> vals(BidderCsvEnum.Address).ToUpper().Replace(",", "") Or bdr2.Item(15) Is Nothing Then
                            bdr2.Item(15) = vals(BidderCsvEnum.Address).ToUpper().Replace(",", "")
                            bdr2.Item(16) = vals(BidderCsvEnum.Address2).ToUpper().Replace(",", "")
                        End If
                        bdr2.Item(17) = vals(BidderCsvEnum.City).ToUpper().Replace(",", "")
                        bdr2.Item(18) = vals(BidderCsvEnum.State).ToUpper().Replace(",", "")
                        ' A state longer than two characters, such as "TEXAS", skips the line. The
                        ' row is not stored because the append comes later.
                        If Len(bdr2.Item(18)) > 2 Then
                            MsgBox("Error Detected on Line: " & myprogress & vbCrLf & vbCrLf &
                                   "Bidder number " & bdr2.Item(1).ToString() & " skipped.", MsgBoxStyle.Exclamation)
                            Continue While
                        End If
                        bdr2.Item(19) = vals(BidderCsvEnum.ZipCode).ToUpper().Replace(",", "")
                    End With
                    ' Store the data
                    If bdr2.Item(0).ToString() = Guid.Empty.ToString() Then
                        ' This is a record that does not exist yet, add it now
                        bdr2.Item(0) = Guid.NewGuid()
                        ' barr holds 32 values, indexes 0 to 31. LoadDataRow with True adds them
                        ' as an accepted row of the loaded table, or updates a row with the same
                        ' primary key if the table has one. The file is saved after every added
                        ' row.
                        Dim barr(31) As Object
                        For i As Integer = 0 To bdr2.ItemArray.Count - 1
                            barr(i) = bdr2.Item(i)
                        Next
                        MyCSV.CSVDataSet.Tables(0).LoadDataRow(barr, True)
                        MyCSV.CSVDataSet.AcceptChanges()
                        MyCSV.SaveAsCSV(GetInstallPath() & "\qCheck.DB")

                    End If

                End While
                ' Save
                MyCSV.SaveAsCSV(GetInstallPath() & "\qCheck.DB")
                ' Complete is called through DAL.Transaction, the property TheScope was read from.
                DAL.Transaction.Complete()
                res = True
                sr.Close()
            End Using

            If bManualImport Then
                retMsg = ImportCount.ToString() & " bidder(s) were Imported/Updated in the database."
            End If
            ' retMsg stays "" unless the import was manual, so a normal import returns "" on
            ' success.
            Return retMsg
        Catch ex As Exception
            ' The full exception text, stack trace included, is returned rather than only the
            ' message.
            log(ex.Message.ToString())
            Return ex.ToString()

        Finally
            If Not mypbfrm Is Nothing Then mypbfrm.Dispose()
            If Not sr Is Nothing Then sr.Dispose()
            ' On success the loaded table is saved once more. DAL.Transaction is cleared whatever
            ' the outcome, so the next transaction starts from Nothing.
            If res Then
                MyCSV.CSVDataSet.AcceptChanges()
                MyCSV.SaveAsCSV(GetInstallPath() & "\qCheck.DB")
            End If
            DAL.Transaction = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Writes to Bidderlist.csv in the startup folder without a result message. The caller gets ""
    ''' on success and an error message otherwise.
    ''' </summary>
    Public Function ExportBidders() As String
        Dim sPath As String = Application.StartupPath & "\Bidderlist.csv"
        Return ExportBidders(sPath, False)
    End Function

    ''' <summary>
    ''' Replaces DBNull in place: columns 9 and 11, where ImportBidders parses limit and amount, get
    ''' 0, and every other column gets "". The same row object is returned, so callers may ignore
    ''' the result.
    ''' </summary>
    Public Function NoNulls(ByVal bidder As DataRow) As DataRow
        ' Make sure Amount, Fees are not nothing.
        For i As Integer = 0 To bidder.ItemArray.Count - 1
            If IsDBNull(bidder.Item(i)) Then
                If i = 9 Or i = 11 Then
                    bidder.Item(i) = 0
                Else
                    bidder.Item(i) = ""
                End If
            End If
        Next
        Return bidder
    End Function
    ''' <summary>
    ''' Each line is built with commas between fields. Every comma is then replaced by "," and the
    ''' line is wrapped in quotes, so each field comes out quoted. For this to work, commas inside
    ''' values are first turned into spaces. Returns "" or, when asked, a count message, or the
    ''' error message on failure.
    ''' </summary>
    Public Function ExportBidders(ByVal sPath As String, Optional ByVal bReturnResult As Boolean = False) As String
        Dim sw As StreamWriter = Nothing
        Dim bSuccess As Boolean = False
        ' Before exporting a Backup should have been made. verify that to see what it was called
        Dim strBackupFileName As String = sPath & ".bak"


        ' The current file is moved to .bak before writing, e.g. Bidderlist.csv becomes
        ' Bidderlist.csv.bak, whatever the extension's case. On success the .bak is deleted; on
        ' any failure it is moved back over the partial file, so the previous export survives.
        Try

            ' open the specified csv file

            '' Preserve old version of bidderlist
            '' 1. Delete .bak file
            If File.Exists(strBackupFileName) Then File.Delete(strBackupFileName)
            '' 2. Rename current file to .bak
            If File.Exists(sPath) Then File.Move(sPath, strBackupFileName)
            '' 3. Open new csv file to write list of current bidders
            sw = New StreamWriter(sPath)

            ' Rows are ordered by BidNum and then OrderNo, which puts a bidder's rows together.
            Dim biddercsv As New CSVData
            biddercsv.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
            Dim bidders As List(Of DataRow) = (From b In biddercsv.CSVDataSet.Tables(0)
                                                Order By b.Item("BidNum"), b.Item("OrderNo")
                                                Select b).ToList()
            Dim csvline As New StringBuilder
            Dim bdrCount As Integer = bidders.Count
            csvline.Append("BidNum,BidNum2,FirstName,LastName,QCheckID,CardType,Last4,ExpDate,Limit,Status,Amount,Result,CardLname,CardFname,StreetAddress,StreetAddress2,City,State,Zipcode,Country,Phone,Email,RouteNumber,AccountNumber,CheckNumber,TableSponsor")
            ' The header has no trailing comma and gives 26 quoted names.
            sw.WriteLine("""" & csvline.ToString().Replace(",", """,""") & """")
            For Each bdr As DataRow In bidders
                csvline = New StringBuilder
                csvline.Append(bdr("BidNum").ToString().Replace(",", " ") & ",")
                csvline.Append(bdr("OrderNo").ToString().Replace(",", " ") & ",")
                csvline.Append(bdr("FirstName").Replace(",", " ") & ",")
                csvline.Append(bdr("LastName").Replace(",", " ") & ",")
                csvline.Append(bdr("qCheckID") & ",")
                csvline.Append(bdr("CardType") & ",")
                csvline.Append(bdr("Last4") & ",")
                ' A bare "/" is written as empty. The change lands in the in-memory row only,
                ' since this loaded copy is never saved.
                If bdr("ExpDate") = "/" Then bdr("ExpDate") = ""
                ' The leading space ends up inside the quotes, and ImportBidders reads ExpDate
                ' back without trimming it.
                csvline.Append(" " & bdr("ExpDate").Replace(",", " ") & ",")
                csvline.Append(bdr("Limit").ToString().Replace(",", " ") & ",")
                csvline.Append(bdr("Status").Replace(",", " ") & ",")
                csvline.Append(bdr("Amount").ToString().Replace(",", " ") & ",")
                csvline.Append(bdr("Result").Replace(",", " ") & ",")
                csvline.Append(bdr("CardLName").Replace(",", " ") & ",")
                csvline.Append(bdr("CardFName").Replace(",", " ") & ",")
                csvline.Append(bdr("StreetAddress").Replace(",", " ") & ",")
                csvline.Append(bdr("StreetAddress2").Replace(",", " ") & ",")
                csvline.Append(bdr("City").Replace(",", " ") & ",")
                csvline.Append(bdr("State").Replace(",", " ") & ",")
                csvline.Append(bdr("ZipCode").Replace(",", " ") & ",")
                csvline.Append(bdr("Country").Replace(",", " ") & ",")
                csvline.Append(bdr("Phone").Replace(",", " ") & ",")
                csvline.Append(bdr("Email").Replace(",", " ") & ",")
                ' These column names differ from the header: CheckRoutingNumber is written under
                ' RouteNumber, AccountNumberLast4 under AccountNumber, and TableHost under
                ' TableSponsor.
                csvline.Append(bdr("CheckRoutingNumber").Replace(",", " ") & ",")
                csvline.Append(bdr("AccountNumberLast4").Replace(",", " ") & ",")
                csvline.Append(bdr("CheckNumber").Replace(",", " ") & ",")
                csvline.Append(bdr("TableHost").Replace(",", " ") & ",")
                ' Every data line ends with a comma, so after quoting it carries an empty 27th
                ' field. ImportBidders only requires at least 25.
                sw.WriteLine("""" & csvline.ToString().Replace(",", """,""") & """")
            Next

            sw.Flush()
            sw.Close()
            bSuccess = True
            If bReturnResult Then
                Return bdrCount.ToString() & " bidders were exported to the file: " & sPath
            Else
                Return ""
            End If
        Catch ex2 As Exception
            log(ex2.Message.ToString())
            Return ex2.Message
        Finally
            ' The writer is disposed before the file checks so that sPath is no longer open when
            ' it is deleted or replaced by the backup.
            If Not sw Is Nothing Then sw.Dispose()
            If bSuccess Then
                If File.Exists(strBackupFileName) Then File.Delete(strBackupFileName)
            Else
                If File.Exists(strBackupFileName) Then
                    If File.Exists(sPath) Then File.Delete(sPath)
                    File.Move(strBackupFileName, sPath)
                End If
            End If
        End Try

    End Function

    Public Function ExportCardList() As String
        Dim cardListFilename As String = My.User.Name
        cardListFilename = "qCheckCardList-" & cardListFilename.Replace("\", "-") & ".csv"
        Dim sPath As String = Application.StartupPath & "\" & cardListFilename
        Return ExportCardList(sPath, False)
    End Function

    ''' <summary>
    ''' Uses the same .bak protection and row order as ExportBidders, but writes plain, unquoted
    ''' fields. There is no TableSponsor column, the header says Order instead of BidNum2, and
    ''' ExpDate is written without the leading space or "/" handling. Data lines end with a comma,
    ''' giving one empty field more than the 25-name header. The parameterless overload passes
    ''' False, so it gets "" on success.
    ''' </summary>
    Private Function ExportCardList(ByVal sPath As String, Optional ByVal bReturnResult As Boolean = False) As String
        Dim sw As StreamWriter = Nothing
        Dim bSuccess As Boolean = False
        ' Before exporting a Backup should have been made. verify that to see what it was called
        Dim strBackupFileName As String = sPath & ".bak"


        Try

            ' open the specified csv file

            '' Preserve old version of bidderlist
            '' 1. Delete .bak file
            If File.Exists(strBackupFileName) Then File.Delete(strBackupFileName)
            '' 2. Rename current file to .bak
            If File.Exists(sPath) Then File.Move(sPath, strBackupFileName)
            '' 3. Open new csv file to write list of current bidders
            sw = New StreamWriter(sPath)

            Dim bidderscsv As New CSVData
            bidderscsv.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
            Dim bidders As List(Of DataRow) = (From b In bidderscsv.CSVDataSet.Tables(0)
                                                Order By b.Item("BidNum"), b.Item("OrderNo")
                                                Select b).ToList()
            Dim csvline As New StringBuilder
            ' setup headers
            csvline.Append("BidNum,Order,FirstName,LastName,QCheckID,CardType,Last4,ExpDate,Limit,Status,Amount,Result,CardLname,CardFname,StreetAddress,StreetAddress2,City,State,Zipcode,Country,Phone,Email,Routenumber,Accountnumber,CheckNumber")

            sw.WriteLine(csvline.ToString())
            Dim bdrCount As Integer = bidders.Count
            For Each bdr As DataRow In bidders
                csvline = New StringBuilder
                csvline.Append(bdr("BidNum").ToString().Replace(",", " ") & ",")
                csvline.Append(bdr("OrderNo").ToString().Replace(",", " ") & ",")
                csvline.Append(bdr("FirstName").Replace(",", " ") & ",")
                csvline.Append(bdr("LastName").Replace(",", " ") & ",")
                csvline.Append(bdr("qCheckID") & ",")
                csvline.Append(bdr("CardType") & ",")
                csvline.Append(bdr("Last4") & ",")
                csvline.Append(bdr("ExpDate").Replace(",", " ") & ",")
                csvline.Append(bdr("Limit").ToString().Replace(",", " ") & ",")
                csvline.Append(bdr("Status").Replace(",", " ") & ",")
                csvline.Append(bdr("Amount").ToString().Replace(",", " ") & ",")
                csvline.Append(bdr("Result").Replace(",", " ") & ",")
                csvline.Append(bdr("CardLName").Replace(",", " ") & ",")
                csvline.Append(bdr("CardFName").Replace(",", " ") & ",")
                csvline.Append(bdr("StreetAddress").Replace(",", " ") & ",")
                csvline.Append(bdr("StreetAddress2").Replace(",", " ") & ",")
                csvline.Append(bdr("City").Replace(",", " ") & ",")
                csvline.Append(bdr("State").Replace(",", " ") & ",")
                csvline.Append(bdr("ZipCode").Replace(",", " ") & ",")
                csvline.Append(bdr("Country").Replace(",", " ") & ",")
                csvline.Append(bdr("Phone").Replace(",", " ") & ",")
                csvline.Append(bdr("Email").Replace(",", " ") & ",")
                csvline.Append(bdr("CheckRoutingNumber").Replace(",", " ") & ",")
                csvline.Append(bdr("AccountNumberLast4").Replace(",", " ") & ",")
                csvline.Append(bdr("CheckNumber").Replace(",", " ") & ",")
                sw.WriteLine(csvline.ToString())
            Next

            sw.Flush()
            sw.Close()
            bSuccess = True
            If bReturnResult Then
                Return bdrCount.ToString() & " bidders were exported to the file: " & sPath
            Else
                Return ""
            End If
        Catch ex2 As Exception
            log(ex2.Message.ToString())
            Return ex2.Message
        Finally
            If Not sw Is Nothing Then sw.Dispose()
            If bSuccess Then
                If File.Exists(strBackupFileName) Then File.Delete(strBackupFileName)
            Else
                If File.Exists(strBackupFileName) Then
                    If File.Exists(sPath) Then File.Delete(sPath)
                    File.Move(strBackupFileName, sPath)
                End If
            End If
        End Try

    End Function

#Region "non-module functions"

    ''' <summary>
    ''' Loads the file only to get the table's columns. NewRow creates a row that is not added to
    ''' any table, and NoNulls fills it with "" or 0. A DataRow cannot be added to a different
    ''' DataTable, so callers copy its values into their own loaded table.
    ''' </summary>
    Public Function NewBidder() As DataRow
        Dim MyCSV As New CSVData
        MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
        Return NoNulls(MyCSV.CSVDataSet.Tables(0).NewRow())
    End Function

    ''' <summary>
    ''' SingleOrDefault gives Nothing when no row has this DBID and throws when more than one does.
    ''' </summary>
    Public Function GetBidder(ByVal DBID As String) As DataRow
        Dim MyCSV As New CSVData
        MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
        Return (From b In MyCSV.CSVDataSet.Tables(0) Where b.Item("DBID") = DBID).SingleOrDefault()
    End Function

    ''' <summary>
    ''' Returns True whether or not anything was removed. After each removal the file is saved and
    ''' the code jumps back to reload and rescan from the first row. The For bound is fixed when the
    ''' loop starts, so continuing after a removal would step past the shrunken row list. The rescan
    ''' continues until no row with this DBID remains.
    ''' </summary>
    Public Function DeleteBidder(ByVal DBID As String) As Boolean
        ' First check if the bidder exists
        Dim bdr As DataRow = GetBidder(DBID)
        If bdr IsNot Nothing Then
            ' It does, now delete it
            Dim MyCSV As New CSVData()
Again:
            MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
            For i As Integer = 0 To MyCSV.CSVDataSet.Tables(0).Rows.Count - 1
                If MyCSV.CSVDataSet.Tables(0).Rows(i).Item(0).ToString() = DBID Then
                    MyCSV.CSVDataSet.Tables(0).Rows.Remove(MyCSV.CSVDataSet.Tables(0).Rows(i))
                    MyCSV.CSVDataSet.AcceptChanges()
                    MyCSV.SaveAsCSV(GetInstallPath() & "\qCheck.DB")
                    GoTo Again
                End If
            Next
        End If
        Return True
    End Function
    ''' <summary>
    ''' And binds tighter than Or in Visual Basic. Rows with a card number or check account but no
    ''' qCheckID are returned. So are rows that have a qCheckID whose Result is not SUCCESS in any
    ''' case. A row with a qCheckID and Result "success" is left out.
    ''' </summary>
    Public Function GetBiddersForOpenBatch() As List(Of DataRow)
        Dim MyCSV As New CSVData
        MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
        Return (From b In MyCSV.CSVDataSet.Tables(0)
            Where
           (b.Item("CCN").Length > 0 Or b.Item("CheckAccountNumber").Length > 0) And b.Item("qCheckID") = "" Or b.Item("qCheckID").Length > 0 And
           b.Item("Result").ToUpper() <> "SUCCESS"
            Select b).ToList()

    End Function
    ''' <summary>
    ''' Same grouping as GetBiddersForOpenBatch without the Result test, so every row with a
    ''' qCheckID is returned whatever its result.
    ''' </summary>
    Public Function GetBiddersForOpenBatch2() As List(Of DataRow)
        Dim MyCSV As New CSVData
        MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
        Return (From b In MyCSV.CSVDataSet.Tables(0)
            Where
           (b.Item("CCN").Length > 0 Or b.Item("CheckAccountNumber").Length > 0) And b.Item("qCheckID") = "" Or b.Item("qCheckID").Length > 0
            Select b).ToList()

    End Function
    ''' <summary>
    ''' Deletes rows whose column 10 (Status, as ImportBidders fills it) is not "QC" and whose
    ''' column 5 (qCheckID) is empty. Returns the number deleted.
    ''' </summary>
    Function DeleteBiddersExceptQcOrNoQcheckID() As Integer
        ' res is set before the Again label, so the count survives each restart.
        Dim res As Integer = 0
Again:
        Dim MyCSV As New CSVData
        MyCSV.LoadCSV(GetInstallPath() & "\qCheck.DB", True)
        Dim bdrs As List(Of DataRow) = (From b In MyCSV.CSVDataSet.Tables(0)
                                           Where b.Item(10) <> "QC" And
                                                  b.Item(5) = ""
                                           Select b).ToList()
        For bdr As Integer = 0 To bdrs.Count - 1
            For i As Integer = 0 To MyCSV.CSVDataSet.Tables(0).Rows.Count - 1
                If bdrs(bdr).Item(0) = MyCSV.CSVDataSet.Tables(0).Rows(i).Item(0) Then
                    MyCSV.CSVDataSet.Tables(0).Rows(i).Delete()
                    MyCSV.CSVDataSet.Tables(0).AcceptChanges()
                    MyCSV.SaveAsCSV(GetInstallPath() & "\qCheck.DB")
                    res += 1
                    ' After one deletion and save, the file is reloaded and the query rerun,
                    ' because bdrs and the row indexes no longer match the table. Three matching
                    ' rows take four loads, and the last load finds none and ends with res = 3.
                    GoTo Again
                End If
            Next
        Next


        Return res
    End Function
    ''' <summary>
    ''' Counts the current rows, then replaces qCheck.DB with the bytes of the qCheck2 resource. A
    ''' failed delete is ignored and a failed write is only logged. The count taken before the reset
    ''' is returned in every case.
    ''' </summary>
    Public Function DeleteAllBidders() As Integer
        Dim bdrs As List(Of DataRow) = (From b In DAL.BidderOperations.GetBidders() Select b).ToList()
        Dim count As Integer = bdrs.Count

        Try
            File.Delete(GetInstallPath() & "\qCheck.DB")
        Catch
        End Try
        Try
            File.WriteAllBytes(GetInstallPath() & "\qCheck.DB", My.Resources.qCheck2)
        Catch ex2 As Exception
            log(ex2.Message.ToString())
        End Try

        Return count
    End Function

    ''' <summary>
    ''' Adds rows from another database file at sPath to qCheck.DB. A source row is skipped when an
    ''' existing row matches it on columns 1, 26 and 27. Otherwise columns 1 and 3 to 31 are copied,
    ''' column 2 is renumbered, and the row gets a new GUID and is saved at once. Both tables need
    ''' at least 32 columns; a failure ends the merge and returns its message.
    ''' </summary>
    Public Function MergeBiddersFromDatabase(ByVal sPath As String, ByRef frm As Form) As String

        Dim pbfrm As frmProgress = Nothing
        Dim bdrs As New Bdrs
        Try
            Dim cb As New CSVData '' new DB
            cb.LoadCSV(GetInstallPath() & "\qCheck.DB", True) '' new DB

            Dim cb2 As New CSVData '' old DB
            cb2.LoadCSV(sPath, True) '' old DB

            Dim bdrsnew = (From b In cb2.CSVDataSet.Tables(0) Select b).ToList()

            pbfrm = New frmProgress(bdrsnew.Count)
            pbfrm.Show(frm)

            ' The header line is not a row (LoadCSV took it), so the first row is merged too.
            For offset = 0 To bdrsnew.Count - 1

                pbfrm.UpdateProgress(offset, "Merging Bidder " & (offset + 1).ToString() & " of " & CStr(bdrsnew.Count))
                '' cycle through bidders and check if any of them already exist.
                Dim bdr As DataRow = bdrsnew(offset)
                ' The existing rows come from a fresh GetBidders load on each pass, so rows added
                ' earlier in the merge are seen. ToString makes a DBNull in the source equal to
                ' the "" that NoNulls put in existing rows. If two existing rows match,
                ' SingleOrDefault throws and the merge stops.
                Dim bdr2 = (From bdr1 In GetBidders() Where bdr1(1) = bdrsnew(offset).Item(1) And
                                    bdr1(26).ToString() = bdrsnew(offset).Item(26).ToString() And
                                    bdr1(27).ToString() = bdrsnew(offset).Item(27).ToString() Select bdr1).SingleOrDefault()
                If bdr2 Is Nothing Then
                    ' The values are Objects, so Max over no rows gives Nothing rather than
                    ' throwing.
                    Dim cntr = (From bdr1 In GetBidders() Where bdr1(1) = bdrsnew(offset)(1)  '(1) BidNum
                            Select bdr1(2)).Max()

                    bdr2 = NoNulls(NewBidder())
                    bdr2.Item(0) = Guid.Empty
                    bdr2.Item(1) = bdrsnew(offset)(1)
                    ' Column 2 is the source value when no row has this BidNum, otherwise one above
                    ' the highest existing one. Example: existing rows 1 and 2 for that BidNum give
                    ' 3.
                    If cntr = Nothing Then
                        bdr2.Item(2) = bdrsnew(offset)(2)   '' Set to the same number, only the first one is correct
                    Else
                        '' If the bidder exists then extend the number
                        bdr2.Item(2) = Convert.ToInt32(cntr) + 1
                    End If

                    bdr2.Item(10) = bdrsnew(offset)(10)
                    bdr2.Item(4) = bdrsnew(offset)(4)
                    bdr2.Item(3) = bdrsnew(offset)(3)
                    bdr2.Item(6) = bdrsnew(offset)(6)
                    bdr2.Item(5) = bdrsnew(offset)(5)
                    bdr2.Item(7) = bdrsnew(offset)(7)

                    bdr2.Item(8) = bdrsnew(offset)(8)
                    bdr2.Item(9) = bdrsnew(offset)(9)
                    bdr2.Item(10) = bdrsnew(offset)(10)
                    bdr2.Item(11) = bdrsnew(offset)(11)
                    bdr2.Item(12) = bdrsnew(offset)(12)
                    bdr2.Item(13) = bdrsnew(offset)(13)
                    bdr2.Item(14) = bdrsnew(offset)(14)
                    bdr2.Item(15) = bdrsnew(offset)(15)

                    bdr2.Item(16) = bdrsnew(offset)(16)
                    bdr2.Item(17) = bdrsnew(offset)(17)
                    bdr2.Item(18) = bdrsnew(offset)(18)
                    bdr2.Item(19) = bdrsnew(offset)(19)
                    bdr2.Item(20) = bdrsnew(offset)(20)
                    bdr2.Item(21) = bdrsnew(offset)(21)
                    bdr2.Item(22) = bdrsnew(offset)(22)
                    bdr2.Item(23) = bdrsnew(offset)(23)
                    bdr2.Item(24) = bdrsnew(offset)(24)

                    bdr2.Item(25) = bdrsnew(offset)(25)
                    bdr2.Item(26) = bdrsnew(offset)(26)
                    bdr2.Item(27) = bdrsnew(offset)(27)
                    bdr2.Item(28) = bdrsnew(offset)(28)
                    bdr2.Item(29) = bdrsnew(offset)(29)
                    bdr2.Item(30) = bdrsnew(offset)(30)
                    bdr2.Item(31) = bdrsnew(offset)(31)

                    ' Column 0 still holds the Guid.Empty set above because the copy starts at
                    ' column 1, so every unmatched row is added here.
                    If bdr2.Item(0).ToString() = Guid.Empty.ToString() Then
                        ' This is a record that does not exist yet, add it now
                        bdr2.Item(0) = Guid.NewGuid()
                        ' The added row is also collected in bdrs.Bidders.
                        bdrs.Bidders.ImportRow(bdr2)
                        Dim barr(31) As Object
                        For i As Integer = 0 To bdr2.ItemArray.Count - 1
                            barr(i) = bdr2.Item(i)
                        Next
                        cb.CSVDataSet.Tables(0).LoadDataRow(barr, True)
                        cb.CSVDataSet.AcceptChanges()
                        cb.SaveAsCSV(GetInstallPath() & "\qCheck.DB")
                    End If
                End If
                bdr = Nothing

            Next
            pbfrm.Close()



            ' The count is the number of source rows, matched ones included. Ten source rows with
            ' four matches still report 10.
            Return CStr(bdrsnew.Count) & " Bidders Imported/Merged"
        Catch ex As Exception
            log(ex.Message.ToString())
            Return ex.Message
        Finally
            If Not pbfrm Is Nothing Then pbfrm.Dispose()
        End Try

    End Function


#End Region

#End Region

#End Region


End Class
