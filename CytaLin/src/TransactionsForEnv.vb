''' <summary>
''' The dataset that TransactionTableAdapter fills and updates: one "Transaction" table with the
''' columns of the Transaction table that DataAccess creates.
''' </summary>
Partial Public Class TransactionsForEnv
    Inherits Global.System.Data.DataSet

    Public Sub New()
        Me.DataSetName = "TransactionsForEnv"
        Me.Tables.Add(New TransactionDataTable())
    End Sub

    Partial Public Class TransactionDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Transaction")
            ' Rows added here take temporary negative idents. The adapter does not read the new
            ' ident back, so an added row keeps its temporary one until the table is filled again.
            Dim colIdent As DataColumn = Columns.Add("ident", GetType(Integer))
            colIdent.AutoIncrement = True
            colIdent.AutoIncrementSeed = -1
            colIdent.AutoIncrementStep = -1
            colIdent.AllowDBNull = False
            Columns.Add("CheckNum", GetType(String)).MaxLength = 10
            Dim colDate As DataColumn = Columns.Add("Date", GetType(String))
            colDate.MaxLength = 8
            colDate.AllowDBNull = False
            Columns.Add("PayTo", GetType(String)).MaxLength = 100
            Columns.Add("Memo", GetType(String)).MaxLength = 100
            Columns.Add("Envelope", GetType(Integer)).AllowDBNull = False
            Columns.Add("Amount", GetType(Decimal)).AllowDBNull = False
            Columns.Add("Account", GetType(Integer)).AllowDBNull = False
            Columns.Add("Cleared", GetType(String)).MaxLength = 1
            Me.PrimaryKey = New DataColumn() {colIdent}
        End Sub
    End Class
End Class
