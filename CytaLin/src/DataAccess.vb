' Builds SQL text for a budgeting store made of accounts, envelopes, register transactions and
' income sources, and runs it through the DAO base class. Readers call getManyRecords, then drain
' rows with readNext into lists, or take a DataTable from getTable. Text values go through SqlText
' and decimal or integer text through SqlNumber or SqlInteger before being joined into statements.
' Integer parameters are concatenated as they are. Several writes accept an optional transaction
' object, so callers can group the inserts for an income source or a transfer.
Imports DataAccessObject

Public Class DataAccess
    Inherits DAO

    Private logger As log4net.ILog
    ''' <summary>
    ''' IDENTITY(-2100000000,1) starts idents at -2100000000 and counts up by one. That leaves
    ''' 4,247,483,648 values before Int32.MaxValue is passed.
    ''' </summary>
    Private Const m_sAccountsCreate As String = "create table [Accounts]( ident int IDENTITY (-2100000000,1) Primary Key,ShortDesc nvarchar(100) NOT NULL,AcctType nvarchar(1),Url nvarchar(250),Username nvarchar(50),password nvarchar(50))"
    Private Const m_sEnvelopesCreate As String = "create table Envelopes (ident int IDENTITY (-2100000000,1) Primary Key,sName nvarchar(50),iAccountIdent int)"
    Private Const m_sTransactionCreate As String = "create table [Transaction] (ident int IDENTITY (-2100000000,1) Primary Key,CheckNum nchar(10),Date nvarchar(8) NOT NULL,PayTo nvarchar(100),Memo nvarchar(100),Envelope int NOT NULL,Amount money NOT NULL,Account int NOT NULL,Cleared nvarchar(1),TransfRec nvarchar(150))"
    ''' <summary>
    ''' One table holds two kinds of row that share SourceName and AccountIdent. RecordType 'S'
    ''' marks the source header carrying the total, and 'T' marks each envelope allocation.
    ''' </summary>
    Private Const m_sIncomeSourcesCreate As String = "create table IncomeSources (ident int IDENTITY (-2100000000,1) Primary Key, SourceName nvarchar(100), AccountIdent int NOT NULL, Envelope int, Amount money NOT NULL, RecordType nvarchar(1) NOT NULL, Note nvarchar(100)) "

    Sub New(ByVal sConString As String, Optional ByVal bCreate As Boolean = False)
        MyBase.New(sConString)

        logger = log4net.LogManager.GetLogger(GetType(DataAccess))
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can be placed inside a quoted SQL literal
    ''' </summary>
    Private Shared Function SqlText(ByVal sValue As String) As String
        ' Nothing becomes an empty string, so the statement gets '' rather than a null.
        If sValue Is Nothing Then
            Return ""
        End If
        ' For example, O'Neil becomes O''Neil, which SQL reads back as O'Neil.
        Return sValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Formats a decimal value for placement as an unquoted SQL numeric literal
    ''' </summary>
    Private Shared Function SqlNumber(ByVal sValue As String) As String
        ' Invariant culture with NumberStyles.Number accepts a sign, a decimal point and thousands
        ' separators. For example, "1,234.50" becomes 1234.50, and the scale is kept. Text that
        ' cannot be parsed throws, and callers catch that and report failure.
        Return Decimal.Parse(sValue, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Formats an integer value for placement as an unquoted SQL numeric literal
    ''' </summary>
    Private Shared Function SqlInteger(ByVal sValue As String) As String
        ' NumberStyles.Integer allows surrounding spaces and a sign but not separators, so " 12"
        ' becomes 12 while "1,2" throws.
        Return Integer.Parse(sValue, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Returns the count of records in the transaction register
    ''' </summary>
    Function GetTransactionCount() As Integer
        Try
            Dim sSql As String = "SELECT COUNT(*) AS TotalCount FROM [Transaction]"
            Dim roRec As Record
            roRec = MyBase.getSingleRecord(sSql)
            Return roRec.getFieldAsInt("TotalCount")
        Catch ex As Exception
            logger.Error("Exception in GetTransactionCount(): " & ex.Message)
            ' -1 keeps a failed query apart from an empty register, which counts 0.
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' This function takes care of the housekeeping, i.e.
    ''' if the selected row is part of a transfer
    ''' </summary>
    Public Function DeleteTransaction(ByVal ident As Integer) As Boolean
        Dim sSql As String = "SELECT TransfRec FROM [TRANSACTION] WHERE ident=" & ident
        Dim roRec As Record = MyBase.getSingleRecord(sSql)
        ' An empty TransfRec means a standalone row; a filled one is shared by the paired rows of
        ' a transfer.
        If String.IsNullOrEmpty(roRec.getFieldAsString("TransfRec")) Then
            'delete just this record
            sSql = "DELETE FROM [TRANSACTION] WHERE ident=" & ident
            Return MyBase.executeNonQuery(sSql)
        Else
            'delete both records
            sSql = "DELETE FROM [TRANSACTION] WHERE TransfRec='" & SqlText(roRec.getFieldAsString("TransfRec")) & "'"
            Return MyBase.executeNonQuery(sSql)
        End If
    End Function

    Public Function GetTransactions(ByVal iMax As Integer, ByVal iAccount As Integer) As List(Of Record)
        Dim sSql As String = "SELECT TOP " & iMax & " * FROM [Transaction] WHERE Account=" & iAccount
        Dim bRet As Boolean = getManyRecords(sSql)
        If bRet = False Then
            ' This returns Nothing on a failed read, where the other list readers return an empty
            ' list.
            Return Nothing
        End If
        Dim rec As New Record
        Dim list As New List(Of Record)
        While readNext(rec)
            list.Add(rec)
        End While
        Return list
    End Function

    Public Function GetAccounts() As List(Of Record)

        Dim sSql As String = "SELECT        Accounts.ident, Accounts.ShortDesc, Accounts.AcctType, Accounts.Url, Accounts.Username, Accounts.Password, SUM([Transaction].Amount) "
        sSql &= "AS CurrentBalance "
        sSql &= "FROM            Accounts LEFT OUTER JOIN "
        ' Putting the Cleared filter in the join condition keeps accounts that have no matching
        ' transactions. Their CurrentBalance comes back NULL, because SQL SUM over no rows is
        ' NULL. Under SQL comparison rules, a NULL Cleared does not pass <> 'X'.
        sSql &= "[Transaction] ON Accounts.ident = [Transaction].Account AND [Transaction].Cleared <> 'X' "
        sSql &= "GROUP BY Accounts.ident, Accounts.ShortDesc, Accounts.AcctType, Accounts.Url, Accounts.Username, Accounts.Password "
        Dim bRet As Boolean = getManyRecords(sSql)
        If bRet = False Then
            Return New List(Of Record)
        End If
        Dim rec As New Record
        Dim list As New List(Of Record)
        While readNext(rec)
            list.Add(rec)
        End While
        Return list
    End Function

    Public Function GetEnvelopes(ByVal iAcctIdent As Integer) As List(Of Record)
        Dim sSql As String = "SELECT        Envelopes.ident, Envelopes.sName, Envelopes.iAccountIdent, SUM([Transaction].Amount) AS balance "
        sSql &= "FROM            Envelopes LEFT OUTER JOIN "
        ' Unlike GetAccounts, this join has no Cleared filter, so rows marked 'X' still count in
        ' an envelope's balance.
        sSql &= "[Transaction] ON Envelopes.ident = [Transaction].Envelope "
        sSql &= "WHERE        (Envelopes.iAccountIdent = " & iAcctIdent & ") "
        sSql &= "GROUP BY Envelopes.ident, Envelopes.sName, Envelopes.iAccountIdent "
        Dim bRet As Boolean = getManyRecords(sSql)
        If bRet = False Then
            Return New List(Of Record)
        End If
        Dim rec As New Record
        Dim list As New List(Of Record)
        While readNext(rec)
            list.Add(rec)
        End While
        Return list
    End Function

    Public Function DoSearch(ByVal sQuery As String) As DataTable
        Return MyBase.getTable(sQuery)
    End Function

    Public Function GetEnvelopeHistory(ByVal iEnvIdent As Integer) As DataTable
        Dim sSql As String = "SELECT        [Transaction].ident, [Transaction].CheckNum, [Transaction].Date, [Transaction].PayTo, [Transaction].Memo, [Transaction].Amount, [Transaction].Cleared, ' ' AS Balance "
        sSql &= "FROM            [Transaction] "

        ' The literal ' ' Balance column gives callers an empty column to fill in.
        sSql &= "WHERE([Transaction].Envelope = " & iEnvIdent & ")"

        Return getTable(sSql)
    End Function
    ''' <summary>
    ''' Gets all the unchecked transactions for the account
    ''' </summary>
    Public Function getUnBalancedTransactions(ByVal iAccountIdent As Integer, ByVal bDebits As Boolean) As List(Of Record)
        Dim sSql As String

        sSql = "SELECT        x.ident, x.CheckNum, x.Date, x.PayTo, Envelopes.sName, x.Memo, x.Amount, Accounts.ShortDesc, x.Cleared, SUM(y.Amount) AS balance "
        sSql &= "FROM            [Transaction] AS x INNER JOIN "
        ' SUM(y.Amount) is a running total over the account's rows with an ident up to x's. For
        ' example, idents 1, 2, 3 with amounts 10, -4, 5 give 11 for ident 3. y has no Cleared
        ' filter.
        sSql &= "[Transaction] AS y ON x.ident >= y.ident AND y.Account = x.Account LEFT OUTER JOIN "
        sSql &= "Envelopes ON x.Envelope = Envelopes.ident LEFT OUTER JOIN "
        sSql &= "Accounts ON x.Account = Accounts.ident "
        ' Only rows with status 'N' or 'C' are listed, but the running balance still sums every
        ' earlier row of the account.
        sSql &= "WHERE        (x.Cleared = 'N' OR "
        sSql &= "x.Cleared = 'C') AND (x.Account = " & iAccountIdent & ") AND "
        If bDebits = True Then
            sSql &= "(x.Amount < 0) "
        Else
            ' bDebits picks negative amounts; zero amounts fall on the non-debit side.
            sSql &= "(x.Amount >=0) "
        End If
        sSql &= "GROUP BY x.ident, x.CheckNum, x.Date, x.PayTo, Envelopes.sName, x.Memo, x.Amount, x.Account, x.Cleared, Accounts.ShortDesc "
        ' Date is nvarchar(8), so this orders by text, and ident breaks ties within one date.
        sSql &= "ORDER BY x.Date, x.ident"
        Dim list As New List(Of Record)
        If getManyRecords(sSql) = True Then
            Dim rec As New Record
            While readNext(rec)
                list.Add(rec)
            End While
        End If
        Return list
    End Function

    ''' <summary>
    ''' Delete an entire income source for this account
    ''' </summary>
    Function deleteIncomeSource(ByVal iAccount As Integer, ByVal sSourceName As String, Optional ByVal oTransaction As Object = Nothing) As Boolean
        Try
            Dim sSql As String = "DELETE FROM IncomeSources WHERE AccountIdent=" & iAccount & " AND "
            ' With no RecordType filter, both the 'S' header and all 'T' allocation rows for the
            ' source are removed.
            sSql &= "SourceName='" & SqlText(sSourceName) & "'"
            Return executeNonQuery(sSql, oTransaction)
        Catch ex As Exception
            logger.Error("Exception in deleteIncomeSource(): " & ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Associated with the above, gets all the envelopes that an income source allocates to
    ''' </summary>
    Function getIncomeAllocations(ByVal iAccount As Integer, ByVal sSourceName As String) As List(Of Record)
        Try
            Dim sSql As String = "SELECT IncomeSources.SourceName, IncomeSources.AccountIdent, IncomeSources.Envelope, IncomeSources.Amount, IncomeSources.RecordType, IncomeSources.Note, IncomeSources.ident, Envelopes.sName AS EnvName "

            sSql &= "FROM IncomeSources LEFT OUTER JOIN Envelopes ON IncomeSources.Envelope = Envelopes.ident "
            ' Only 'T' allocation rows are returned, with the envelope name joined in as EnvName;
            ' a missing envelope gives a NULL EnvName.
            sSql &= "WHERE AccountIdent=" & iAccount & " AND RecordType='T' AND SourceName='" & SqlText(sSourceName) & "'"
            If getManyRecords(sSql) Then
                Dim roRec As New Record
                Dim lList As New List(Of Record)
                While readNext(roRec)
                    lList.Add(roRec)
                End While
                Return lList
            Else
                Return New List(Of Record)
            End If

        Catch ex As Exception
            logger.Error("Exception in getIncomeAllocations: " & ex.Message)
            Return New List(Of Record)
        End Try
    End Function
    ''' <summary>
    ''' gets a list of income sources defined against a given account
    ''' used by above
    ''' </summary>
    Function getIncomeSources(ByVal iAccount As Integer) As List(Of Record)
        Try
            ' Only the 'S' header rows come back, one for each source name defined on the account.
            Dim sSql As String = "SELECT * FROM IncomeSources WHERE AccountIdent=" & iAccount & " AND RecordType='S'"
            If getManyRecords(sSql) Then
                Dim roRec As New Record
                Dim lList As New List(Of Record)
                While readNext(roRec)
                    lList.Add(roRec)
                End While
                Return lList
            Else
                Return New List(Of Record)
            End If
        Catch ex As Exception
            logger.Error("Exception in getIncomeSources: " & ex.Message)
            Return New List(Of Record)
        End Try
    End Function

    Public Function GetTransactionsForAcct(ByVal iIdent As Integer) As DataTable


        Dim sSql As String = "SELECT        [Transaction].ident, [Transaction].CheckNum, [Transaction].Date, [Transaction].PayTo, [Transaction].Memo, Envelopes.sName as Envelope, [Transaction].Amount, "
        sSql &= "[Transaction].Cleared, ' ' AS Balance "
        sSql &= "FROM            [Transaction] LEFT OUTER JOIN "
        sSql &= "Envelopes ON Envelopes.ident = [Transaction].Envelope "
        ' Rows marked 'X' are left out, and the empty Balance column is left for the caller to
        ' fill.
        sSql &= "WHERE        ([Transaction].Account = " & iIdent & ") AND ([Transaction].Cleared <> 'X') "
        sSql &= "ORDER BY [Transaction].Date, [Transaction].ident"

        Return getTable(sSql)
    End Function
    ''' <summary>
    ''' Update the database table to include the new or changed values
    ''' </summary>
    Public Function UpdateAccount(ByVal iIdent As Integer, ByVal sShortDesc As String, ByVal iType As Integer, _
                                  ByVal sURL As String, ByVal sUsername As String, ByVal sPassword As String) As Boolean
        Dim sSql As String
        sSql = "Update Accounts set ShortDesc='" & SqlText(sShortDesc) & "', AcctType=" & iType & ", Url='" & SqlText(sURL) & "', Username='" & SqlText(sUsername) & "', Password='" & SqlText(sPassword) & "' WHERE ident=" & iIdent
        Return executeNonQuery(sSql)
    End Function

    Public Function AddAccount(ByVal sShortDesc As String, ByVal iType As Integer, _
                               ByVal sURL As String, ByVal sUsername As String, ByVal sPassword As String) As Boolean
        Dim sSql As String = "INSERT INTO Accounts (ShortDesc, AcctType, Url, Username, Password) VALUES "
        sSql &= "('" & SqlText(sShortDesc) & "', " & iType & ", '" & SqlText(sURL) & "', '" & SqlText(sUsername) & "', '" & SqlText(sPassword) & "')"
        Return executeNonQuery(sSql)

    End Function

    Public Function DeleteAccount(ByVal iIdent As Integer) As Boolean
        Dim sSql As String = "DELETE FROM Accounts WHERE ident=" & iIdent
        Return executeNonQuery(sSql)
    End Function

    Public Function AddEnvelope(ByVal sName As String, ByVal iAccount As Integer)
        Dim sSql As String
        sSql = "INSERT INTO Envelopes (sName, iAccountIdent) values ('" & SqlText(sName) & "', " & iAccount & ")"
        Return executeNonQuery(sSql)

    End Function

    Public Function DeleteEnvelope(ByVal iIdent As Integer) As Boolean
        Dim sSql As String = "DELETE FROM Envelopes WHERE ident=" & iIdent
        Return executeNonQuery(sSql)

    End Function

    ''' <summary>
    ''' roSource needs the fields Name, AccountIdent and TotalAmount. Each allocation needs
    ''' Envelope, Amount and Memo. The inserts run in oTransaction when one is given; without one,
    ''' rows already written stay if a later step fails.
    ''' </summary>
    Public Function InsertIncomeSource(ByVal roSource As Record, ByVal lAlloc As List(Of Record), Optional ByVal oTransaction As Object = Nothing) As Boolean

        Try
            Dim sSql As String
            sSql = "INSERT INTO IncomeSources (SourceName, AccountIdent, Amount, RecordType) VALUES "
            sSql &= "('" & SqlText(roSource.getFieldAsString("Name")) & "', " & SqlInteger(roSource.getFieldAsString("AccountIdent")) & ", " & SqlNumber(roSource.getFieldAsString("TotalAmount")) & ", 'S')"
            ' Allocations are written only after the header insert succeeds.
            If executeNonQuery(sSql, oTransaction) = True Then
                'now add all the allocatations
                Dim roAlloc As Record
                Dim bRet As Boolean = True
                For Each roAlloc In lAlloc
                    sSql = "INSERT INTO IncomeSources (SourceName, AccountIdent, Envelope, Amount, RecordType, Note) VALUES "
                    sSql &= "('" & SqlText(roSource.getFieldAsString("Name")) & "', " & SqlInteger(roSource.getFieldAsString("AccountIdent")) & ", " & SqlInteger(roAlloc.getFieldAsString("Envelope")) & ", " & SqlNumber(roAlloc.getFieldAsString("Amount")) & ", 'T', '" & SqlText(roAlloc.getFieldAsString("Memo")) & "')"
                    ' A failed allocation does not stop the loop, so later allocations are still
                    ' tried and the method returns False at the end.
                    If executeNonQuery(sSql, oTransaction) = False Then
                        bRet = False
                    End If
                Next
                Return bRet
            Else
                logger.Error("Exception in InsertIncomeSource... Unable to insert source record")
                Return False
            End If
        Catch ex As Exception
            logger.Error("Exception in InsertIncomeSource: " & ex.Message)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' sStatus defaults to 'N', which makes a new row show up in getUnBalancedTransactions.
    ''' sTransfIdent links the two rows of a transfer, as DeleteTransaction expects.
    ''' </summary>
    Public Function InsertTransaction(ByVal iCheckNum As Integer, ByVal sDate As String, ByVal sPayTo As String, ByVal sMemo As String, ByVal iEnvelope As Integer, ByVal sAmount As String, ByVal iAccount As Integer, Optional ByVal sStatus As String = "N", Optional ByVal sTransfIdent As String = "", Optional ByVal oTransaction As Object = Nothing) As Boolean
        Dim sSql As String
        Try
            sSql = "INSERT INTO [Transaction] (CheckNum, Date, PayTo, Memo, Envelope, Amount, Account, Cleared, TransfRec) Values ("
            sSql &= "" & iCheckNum & ", "
            sSql &= "'" & SqlText(sDate) & "', "
            sSql &= "'" & SqlText(sPayTo) & "', "
            sSql &= "'" & SqlText(sMemo) & "', "
            sSql &= "" & iEnvelope & ", "
            ' A non-numeric sAmount throws inside SqlNumber; the Catch turns that into False
            ' without logging.
            sSql &= "" & SqlNumber(sAmount) & ", "
            sSql &= "" & iAccount & ", "
            sSql &= "'" & SqlText(sStatus) & "', "
            sSql &= "'" & SqlText(sTransfIdent) & "')"
            Return executeNonQuery(sSql, oTransaction)

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function UpdateTransaction(ByVal alTransactions As List(Of String), ByVal sStatus As String) As Boolean
        Dim sCrit As String
        Try
            ' No idents means nothing to change.
            If alTransactions.Count = 0 Then Return True
            ' Each ident is quoted as text. For example, idents 5 and 7 give "WHERE ident='5' OR
            ' ident='7' OR ", and the trimming below strips the final OR.
            sCrit = "UPDATE [Transaction] set Cleared='" & SqlText(sStatus) & "' WHERE "
            For Each s As String In alTransactions
                sCrit = sCrit & "ident='" & SqlText(s) & "' OR "
            Next
            'get rid of the last "or"
            sCrit = sCrit.Trim.TrimEnd("R"c).TrimEnd("O"c)
            Return executeNonQuery(sCrit)
        Catch ex As Exception
            logger.Error("Exception in UpdateTransaction: " & ex.Message)
            Return False
        End Try
    End Function

    Public Function CloseFile() As Boolean
        Me.closeConnection()
        Return True
    End Function
    ''' <summary>
    ''' Create the necessary Tables for a new, empty database
    ''' </summary>
    Public Function CreateTables() As Boolean
        Try

            Dim bRet As Boolean = executeNonQuery(m_sAccountsCreate)

            ' Each create runs before it is combined with the earlier result, so a failed table
            ' does not stop the later ones. The method returns True only if all four succeed,
            ' while an exception skips any creates that follow it.
            bRet = executeNonQuery(m_sEnvelopesCreate) And bRet

            bRet = executeNonQuery(m_sTransactionCreate) And bRet

            bRet = executeNonQuery(m_sIncomeSourcesCreate) And bRet
            Return bRet
        Catch ex As Exception
            logger.Error("Exception creating tables: " & ex.Message)
            Return False
        End Try
    End Function

End Class
