Imports System.Text.RegularExpressions

''' <summary>
''' Parses delimited text into a single "Bidders" table of string columns and writes it back out.
''' Separator and qualifier settings persist between loads and saves on the same instance.
''' </summary>
Public Class CSVData

#Region " CSV Load Code "

    Private dsCSV As DataSet

    Private mSeparator As Char = ","c
    Private mTextQualifier As Char = """"c

    Private mData() As String               'Current line data split into columns

    Private mHeader As Boolean              'True if current file has header

    ''' <summary>
    ''' These initial patterns are rebuilt by SetupRegEx on every load, so only the pattern
    ''' templates there take effect.
    ''' </summary>
    Private regQuote As New Regex("^(\x22)(.*)(\x22)(\s*,)(.*)$", RegexOptions.IgnoreCase Or RegexOptions.RightToLeft)
    Private regNormal As New Regex("^([^,]*)(\s*,)(.*)$", RegexOptions.IgnoreCase Or RegexOptions.RightToLeft)
    Private regQuoteLast As New Regex("^(\x22)([\x22*]{2,})(\x22)$", RegexOptions.IgnoreCase)
    Private regNormalLast As New Regex("^.*$", RegexOptions.IgnoreCase)

    Public Sub LoadCSV(ByVal CSVFile As String)
        LoadCSV(CSVFile, False)
    End Sub

    ''' <summary>
    ''' This overload does not wrap exceptions. The overloads that take a separator log the message
    ''' and rethrow it as "CSV Error".
    ''' </summary>
    Public Sub LoadCSV(ByVal CSVFile As String, ByVal HasHeader As Boolean)
        mHeader = HasHeader
        ' The patterns must be rebuilt before parsing so a separator or qualifier set by the
        ' calling overload is used.
        SetupRegEx()

        If Not System.IO.File.Exists(CSVFile) Then Throw New Exception(CSVFile & " does not exist.")
        ' Any earlier table is emptied here, so a reference to the old dataset taken from
        ' CSVDataSet ends up empty.
        If Not dsCSV Is Nothing Then
            dsCSV.Clear()
            dsCSV.Tables.Clear()
            dsCSV.Dispose()
            dsCSV = Nothing
        End If
        dsCSV = New DataSet("CSV")
        dsCSV.Tables.Add("Bidders")
        Dim sData As String
        Dim AddRow As DataRow
        Dim dc As Integer
        Dim bBuildStruct As Boolean
        bBuildStruct = True

        ' The reader is closed on every exit, so a failed load leaves the file unlocked.
        Using srIn As New System.IO.StreamReader(CSVFile)
            Do While srIn.Peek() > -1
                sData = srIn.ReadLine()
                ProcessLine(sData)
                ' Blank lines hold no fields and are skipped, a blank first line included.
                If mData Is Nothing Then Continue Do
                ' Only the first line decides the column count. With a header, its fields become
                ' the column names; otherwise the columns are named Column0, Column1 and so on.
                If bBuildStruct Then
                    For dc = 0 To mData.GetUpperBound(0)
                        If mHeader Then
                            dsCSV.Tables("Bidders").Columns.Add(mData(dc), GetType(String))
                        Else
                            dsCSV.Tables("Bidders").Columns.Add("Column" & dc, GetType(String))
                        End If
                    Next dc
                End If
                ' A later line with more fields than columns throws inside this Try; it is skipped
                ' with a message that names its first field. A line with fewer fields leaves its
                ' remaining columns null.
                Try
                    'if the headers are rows too, then without this if table data will be +1 than it meant to be.
                    If Not (bBuildStruct And mHeader) Then
                        AddRow = dsCSV.Tables("Bidders").NewRow
                        'Add the row to the table
                        For dc = 0 To mData.GetUpperBound(0)
                            AddRow.Item(dc) = mData(dc)
                        Next dc
                        dsCSV.Tables("Bidders").Rows.Add(AddRow)
                        ' Each row is accepted as it is added, so a freshly loaded table reports
                        ' no pending changes.
                        dsCSV.AcceptChanges()
                    End If
                    bBuildStruct = False
                Catch ex As Exception
                    MsgBox("A line of " & CSVFile & " has " & mData.Length & " columns when " & dsCSV.Tables("Bidders").Columns.Count &
                           " are expected and was skipped: " & mData(0), MsgBoxStyle.Exclamation, "skipping line")
                End Try
            Loop
        End Using
    End Sub

    Public Sub LoadCSV(ByVal CSVFile As String, ByVal Separator As Char)
        LoadCSV(CSVFile, Separator, False)
    End Sub
    
    ''' <summary>
    ''' This overload sets the separator before calling the core loader, which rebuilds the
    ''' patterns. The original exception stays available as the inner exception.
    ''' </summary>
    Public Sub LoadCSV(ByVal CSVFile As String, ByVal Separator As Char, ByVal HasHeader As Boolean)
        mSeparator = Separator
        
        Try
            LoadCSV(CSVFile, HasHeader)
        Catch ex As Exception
            DAL.log(ex.Message.ToString)

            Throw New Exception("CSV Error", ex)
        End Try
    End Sub
   
    Public Sub LoadCSV(ByVal CSVFile As String, ByVal Separator As Char, ByVal TxtQualifier As Char)
        LoadCSV(CSVFile, Separator, TxtQualifier, False)
    End Sub
    
    Public Sub LoadCSV(ByVal CSVFile As String, ByVal Separator As Char, ByVal TxtQualifier As Char, ByVal HasHeader As Boolean)
        mSeparator = Separator
        mTextQualifier = TxtQualifier

        Try
            LoadCSV(CSVFile, HasHeader)
        Catch ex As Exception
            DAL.log(ex.Message.ToString)

            Throw New Exception("CSV Error", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Splits one line into mData, taking fields from the left until nothing remains. A blank line
    ''' leaves mData as Nothing.
    ''' </summary>
    Private Sub ProcessLine(ByVal sLine As String)
        mData = Nothing
        'Tabs are replaced by spaces, unless they are the separator
        If mSeparator <> ControlChars.Tab Then sLine = sLine.Replace(vbTab, Space(4))
        ' Only spaces are trimmed from the line, so a tab separator at either end keeps its
        ' empty field.
        sLine = sLine.Trim(" "c)
        Dim sColVal As String
        Dim lMatch As Match
        Dim nIdx As Integer
        'Main loop.  We continue until we run out of line.
        Do While sLine.Length > 0
            'By default, nothing has been found
            sColVal = ""
            'First check, is there matching quotes.  These are assumed to be at the start of the
            'sLine variable.
            If regQuote.IsMatch(sLine) Then
                ' This check runs first so a quoted field keeps its embedded separators. With
                ' RightToLeft, the greedy rest group takes as much as it can, so the field ends at
                ' the first qualifier followed by a separator. For example, "a,b",c yields a,b and
                ' leaves c.
                lMatch = regQuote.Match(sLine)
                sColVal = lMatch.Groups(2).Value
                sLine = lMatch.Groups(5).Value
            ElseIf regQuoteLast.IsMatch(sLine) Then
                ' A final field that is fully quoted is matched before regNormal, which would
                ' otherwise split "a,b" at the comma.
                lMatch = regQuoteLast.Match(sLine)
                sColVal = lMatch.Groups(2).Value
                sLine = ""
            ElseIf regNormal.IsMatch(sLine) Then
                lMatch = regNormal.Match(sLine)
                sColVal = lMatch.Groups(1).Value
                ' A trailing separator leaves an empty remainder, so a,b, gives two fields. By
                ' contrast, a,,b keeps the empty middle field.
                sLine = lMatch.Groups(3).Value
            ElseIf regNormalLast.IsMatch(sLine) Then
                lMatch = regNormalLast.Match(sLine)
                sColVal = lMatch.Groups(0).Value
                sLine = ""
            Else
                sColVal = ""
                sLine = ""
            End If

            ' Trimming also removes spaces inside the qualifiers, so " x " is read as x.
            sColVal = sColVal.Trim
            sLine = sLine.Trim(" "c)
            'Add sColVal to mData.  Basically, we create the mData variable as needed, and
            'then expand the array into a format that we can redim preserve for the next loop
            If mData Is Nothing Then
                ReDim mData(0)
                nIdx = 0
            Else
                nIdx = mData.GetUpperBound(0) + 1
                ReDim Preserve mData(nIdx)
            End If
            mData(nIdx) = sColVal
        Loop
    End Sub

    ''' <summary>
    ''' Builds the patterns from the current mSeparator and mTextQualifier. It must run again after
    ''' either one changes.
    ''' </summary>
    Private Sub SetupRegEx()
        Dim sQuoteExp As String = "^(%Q)(.*)(%Q)(\s*%S)(.*)$"
        Dim sNormalExp As String = "^([^%S]*)(\s*%S)(.*)$"
        Dim sQuoteLastExp As String = "^(%Q)(.*)(%Q$)"
        Dim sNormalLastExp As String = "^.*$"

        'First, dispose of off the regex items.
        If Not regQuote Is Nothing Then regQuote = Nothing
        If Not regNormal Is Nothing Then regNormal = Nothing
        If Not regQuoteLast Is Nothing Then regQuoteLast = Nothing
        If Not regNormalLast Is Nothing Then regNormalLast = Nothing

        'Then, we need to replace the %S and the %Q the specify the current
        'separators.
        Dim sSeparator As String = mSeparator
        Dim sTxtQualifier As String = mTextQualifier
        'Replace regex reserved characters with escaped versions
        If InStr(".$^{[(|)]}*+?\", sSeparator) > 0 Then sSeparator = "\" & sSeparator
        If InStr(".$^{[(|)]}*+?\", sTxtQualifier) > 0 Then sTxtQualifier = "\" & sTxtQualifier

        sQuoteExp = sQuoteExp.Replace("%S", sSeparator).Replace("%Q", sTxtQualifier)
        sNormalExp = sNormalExp.Replace("%S", sSeparator)
        sQuoteLastExp = sQuoteLastExp.Replace("%Q", sTxtQualifier)

        'Now, the results, convert the strings to regexes
        regQuote = New Regex(sQuoteExp, RegexOptions.IgnoreCase Or RegexOptions.RightToLeft)
        regNormal = New Regex(sNormalExp, RegexOptions.IgnoreCase Or RegexOptions.RightToLeft)
        regQuoteLast = New Regex(sQuoteLastExp, RegexOptions.IgnoreCase Or RegexOptions.RightToLeft)
        regNormalLast = New Regex(sNormalLastExp, RegexOptions.IgnoreCase Or RegexOptions.RightToLeft)
    End Sub

    Public Sub SaveAsXML(ByVal sXMLFile As String)
        If dsCSV Is Nothing Then
        Else
        dsCSV.WriteXml(sXMLFile)
        End If
        
    End Sub

    ''' <summary>
    ''' Reloads the file from the install path with a header row, so the table needs a DBID column.
    ''' r(0) must hold that key and both rows need at least 31 columns. Only the first match is
    ''' changed, the file is rewritten only when a match is found, and this instance's own dataset
    ''' is left unchanged.
    ''' </summary>
    Public Sub UpdateCSV(ByVal r As DataRow)
        Dim csvnew As New CSVData
        csvnew.LoadCSV(DAL.GetInstallPath & "\qCheck.DB", True)
        For i = 0 To csvnew.CSVDataSet.Tables(0).Rows.Count - 1
            If csvnew.CSVDataSet.Tables(0).Rows(i)("DBID") = r(0) Then
                csvnew.CSVDataSet.Tables(0).Rows(i)(1) = r(1)
                csvnew.CSVDataSet.Tables(0).Rows(i)(2) = r(2)
                csvnew.CSVDataSet.Tables(0).Rows(i)(3) = r(3)
                csvnew.CSVDataSet.Tables(0).Rows(i)(4) = r(4)
                csvnew.CSVDataSet.Tables(0).Rows(i)(5) = r(5)
                csvnew.CSVDataSet.Tables(0).Rows(i)(6) = r(6)
                csvnew.CSVDataSet.Tables(0).Rows(i)(7) = r(7)
                csvnew.CSVDataSet.Tables(0).Rows(i)(8) = r(8)
                csvnew.CSVDataSet.Tables(0).Rows(i)(9) = r(9)
                csvnew.CSVDataSet.Tables(0).Rows(i)(10) = r(10)
                csvnew.CSVDataSet.Tables(0).Rows(i)(11) = r(11)
                csvnew.CSVDataSet.Tables(0).Rows(i)(12) = r(12)
                csvnew.CSVDataSet.Tables(0).Rows(i)(13) = r(13)
                csvnew.CSVDataSet.Tables(0).Rows(i)(14) = r(14)
                csvnew.CSVDataSet.Tables(0).Rows(i)(15) = r(15)
                csvnew.CSVDataSet.Tables(0).Rows(i)(16) = r(16)
                csvnew.CSVDataSet.Tables(0).Rows(i)(17) = r(17)
                csvnew.CSVDataSet.Tables(0).Rows(i)(18) = r(18)
                csvnew.CSVDataSet.Tables(0).Rows(i)(19) = r(19)
                csvnew.CSVDataSet.Tables(0).Rows(i)(20) = r(20)
                csvnew.CSVDataSet.Tables(0).Rows(i)(21) = r(21)
                csvnew.CSVDataSet.Tables(0).Rows(i)(22) = r(22)
                csvnew.CSVDataSet.Tables(0).Rows(i)(23) = r(23)
                csvnew.CSVDataSet.Tables(0).Rows(i)(24) = r(24)
                csvnew.CSVDataSet.Tables(0).Rows(i)(25) = r(25)
                csvnew.CSVDataSet.Tables(0).Rows(i)(26) = r(26)
                csvnew.CSVDataSet.Tables(0).Rows(i)(27) = r(27)
                csvnew.CSVDataSet.Tables(0).Rows(i)(28) = r(28)
                csvnew.CSVDataSet.Tables(0).Rows(i)(29) = r(29)
                csvnew.CSVDataSet.Tables(0).Rows(i)(30) = r(30)

                csvnew.CSVDataSet.AcceptChanges()
                ' Saving also recalculates AutoBidNumber from the reloaded table.
                csvnew.SaveAsCSV(DAL.GetInstallPath & "\qCheck.DB")
                Exit For
            End If

        Next

    End Sub

    ''' <summary>
    ''' Overwrites the file. It writes nothing when no file has been loaded.
    ''' </summary>
    Public Sub SaveAsCSV(ByVal sCSVFile As String)
        'This routine works by building up a text string that is that wlll then compose the text file.
        If dsCSV Is Nothing Then Exit Sub
        Dim sHeader As String
        Dim dr As DataRow
        Dim drc As Integer
        Dim sLine As String
        Dim swOut As System.IO.StreamWriter
        Dim nextBid As Integer
        Dim colName As DataColumn

        Try
            ' Column 1 holds strings, so each is read as a number before Max, and "10" beats "9".
            ' For example, a greatest value of "41" sets AutoBidNumber to 42, and an empty table
            ' gives 1. Any exception here is swallowed, so the file is still written.
            nextBid = CInt(dsCSV.Tables(0).AsEnumerable().Select(Function(row) Val(row(1))).DefaultIfEmpty().Max())
            nextBid += 1
            With DAL.SettingOperations.Settings
                .AutoBidNumber = nextBid
            End With
            ' Settings are saved before the file is written, so a failed write still keeps the new
            ' bid number.
            DAL.SettingOperations.SaveGeneralSettings()
            DAL.SettingOperations.LoadGeneralSettings()
        Catch ex As Exception
        End Try

        swOut = New System.IO.StreamWriter(sCSVFile)
        drc = 0
        For Each colName In dsCSV.Tables("Bidders").Columns
            If sHeader = Nothing Then
                ' The header is joined with mSeparator, like the rows, and ends with one. On
                ' reload, the trailing separator adds no column.
                sHeader = colName.ColumnName & mSeparator
            Else
                sHeader = sHeader & colName.ColumnName & mSeparator
            End If
            drc += 1
        Next
        swOut.WriteLine(sHeader)
        For Each dr In dsCSV.Tables("Bidders").Rows    ' now write each row out
            sLine = ""
            For drc = 0 To dsCSV.Tables("Bidders").Columns.Count - 1
                If sLine.Length > 0 Then sLine = sLine & mSeparator
                ' DBNull is written as empty text. Only values that contain the separator are
                ' wrapped in the qualifier.
                If InStr(CStr(IIf(dr(drc).ToString = System.DBNull.Value.ToString, "", dr(drc))), mSeparator) > 0 Then
                    sLine = sLine & (mTextQualifier & IIf(dr(drc).ToString = System.DBNull.Value.ToString, "", dr(drc)) & mTextQualifier)
                Else
                    sLine = sLine & (IIf(dr(drc).ToString = System.DBNull.Value.ToString, "", dr(drc)))
                End If
            Next
            swOut.WriteLine(sLine)
        Next
        swOut.Flush()
        swOut.Close()
        swOut = Nothing

    End Sub

#Region " Properties "

    ''' <summary>
    ''' Set the type of character to use for separating columns
    ''' </summary>
    ''' <remarks>Default is ",", set prior to setting this if you need to change this</remarks>
    Public Property Separator() As Char
        Get
            Return mSeparator
        End Get
        Set(ByVal value As Char)
            ' Assigning the property rebuilds the patterns immediately. Any LoadCSV call rebuilds
            ' them again anyway.
            mSeparator = value
            SetupRegEx()
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the character to use for text qualifier.
    ''' </summary>
    ''' <remarks>Default character is """".  Set prior to calling if you need to change this</remarks>
    Public Property TextQualifier() As Char
        Get
            Return mTextQualifier
        End Get
        Set(ByVal value As Char)
            mTextQualifier = value
            SetupRegEx()
        End Set
    End Property

    ''' <summary>
    ''' Return the dataset associated with this sub.
    ''' </summary>
    Public ReadOnly Property CSVDataSet() As DataSet
        Get
            ' Returns Nothing until a file has been loaded.
            Return dsCSV
        End Get
    End Property

#End Region

#End Region

#Region " Housekeeping "

    Protected Disposed As [Boolean]

#End Region


End Class
