''' <summary>
''' The typed dataset the grids and reports bind to. Bidders and Processing both hold the 32
''' columns of qCheck.DB in its order; DBID is a Guid, BidNum and OrderNo sort as numbers and
''' Limit and Amount are money, so the grids can format them.
''' </summary>
Public Class Bdrs
    Inherits DataSet

    Public ReadOnly Property Bidders As New BiddersDataTable("Bidders")
    Public ReadOnly Property Processing As New BiddersDataTable("Processing")

    Public Sub New()
        DataSetName = "Bdrs"
        Tables.Add(Bidders)
        Tables.Add(Processing)
    End Sub

    Public Class BiddersDataTable
        Inherits DataTable

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            MyBase.New(name)
            For Each col As String In ("DBID,BidNum,OrderNo,FirstName,LastName,qCheckID,CardType,Last4,ExpDate,Limit,Status,Amount,Result," &
                "CardLName,CardFName,StreetAddress,StreetAddress2,City,State,ZipCode,Country,Phone,Email,CheckRoutingNumber," &
                "AccountNumberLast4,CheckNumber,CCN,CheckAccountNumber,CheckAccountFirstName,CheckAccountLastName,TableHost,ErrorMessage").Split(","c)
                Select Case col
                    Case "DBID" : Columns.Add(col, GetType(Guid))
                    Case "BidNum", "OrderNo" : Columns.Add(col, GetType(Integer))
                    Case "Limit", "Amount" : Columns.Add(col, GetType(Decimal))
                    Case Else : Columns.Add(col, GetType(String))
                End Select
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As BiddersRow
            Get
                Return CType(Rows(index), BiddersRow)
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New BiddersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(BiddersRow)
        End Function
    End Class

    Public Class BiddersRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public ReadOnly Property BidNum As Integer
            Get
                Return CInt(Me("BidNum"))
            End Get
        End Property
    End Class
End Class
