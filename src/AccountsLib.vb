''' <summary>
''' Keeps a ledger for one account reference per year in two tables. A master row in ST_AccountsM
''' holds the opening, closing and budget balances, and voucher rows in ST_AccountsD point back to
''' it through AccountsMAutoID. The two-argument constructor finds or creates this year's master row
''' and the next year's. After that, each voucher insert, each batch delete and each accepted
''' opening-balance change calls UpdateClosingBalance, which re-sums the credit-type and debit-type
''' vouchers and writes the result into next year's opening balance. The report functions fill SQL
''' templates by swapping var... placeholder tokens for filter or ORDER BY clauses. They then copy
''' the rows into a cloned table, adding Debit, Credit, spacer and Total rows, and the in-memory
''' lookup tables built at construction supply the display text for enum values.
''' </summary>
Public Class AccountsLib

    'Local Variables *****************************************************
    Private _AccountsMAutoID As String = Nothing
    ''' <summary>
    ''' The account reference given to the constructor; vouchers store it in ReferenceKeyID and
    ''' master rows in ReferenceAutoID, and UpdateClosingBalance uses it to find next year's master
    ''' row.
    ''' </summary>
    Private _ReferenceAutoID As String = Nothing
    Private _AccountOpeningYearID As String = Nothing
    ''' <summary>
    ''' Cached copies of the master row's balances, seeded by the two-argument constructor;
    ''' UpdateClosingBalance reads the cached opening value rather than re-reading the row.
    ''' </summary>
    Private _OpeningBalance As Double = 0
    Private _ClosingBalance As Double = 0
    Private _BudgetValue As Double = 0

    ''' <summary>
    ''' Year key added to nearly every query; GetNextYearID derives the following year's key from
    ''' it.
    ''' </summary>
    Private _YearID As String = Nothing
    ''' <summary>
    ''' Scratch buffer for the SQL text most methods build; each call overwrites it, so between
    ''' calls it holds only the last statement built.
    ''' </summary>
    Private _MySQL As String = Nothing
    ''' <summary>
    ''' Lookup tables filled by InitialiseTables, each with an Int16 ValueColumn holding the enum
    ''' value and a DisplayColumn holding its label; LoadVouchers resolves stored IDs against them
    ''' with DataTable.Select.
    ''' </summary>
    Private _VoucherTypes As DataTable = Nothing
    Private _VoucherTag As DataTable = Nothing
    Private _PayModes As DataTable = Nothing
    Private _AccountType As DataTable = Nothing
    ''' <summary>
    ''' Set once at construction; GetClosingBalanceStatement skips recomputing balances only when
    ''' its cut-off equals this value exactly.
    ''' </summary>
    Private _TodaysDate As Date
    ''' <summary>
    ''' Master row loaded by the two-argument constructor; its AccountOpeningYearID is passed on
    ''' when next year's row is created.
    ''' </summary>
    Private _AccountM As DataRow

#Region "Enums"
    ''' <summary>
    ''' Values stored in VoucherTypeID. Types 1, 3 and 5 are summed as credits and 2, 4 and 6 as
    ''' debits in every balance and total below, and ALL (999) is checked only by LoadVouchers to
    ''' drop the type filter.
    ''' </summary>
    Enum VoucherType
        RECIEPT = 1
        PAYMENT = 2
        CREDIT_VOUCHER = 3
        DEBIT_VOUCHER = 4
        TDS_CREDIT_VOUCHER = 5
        TDS_DEBIT_VOUCHER = 6
        ALL = 999
    End Enum
    ''' <summary>
    ''' Values stored in VoucherTagID and turned into text through _VoucherTag or GetVoucherTagText.
    ''' </summary>
    Enum VoucherTag
        FULL = 1
        PART = 2
        ADVANCE = 3
    End Enum
    ''' <summary>
    ''' Values stored in PayModeID; GetPaymentModeText and the pay-mode filters in GetVouchers and
    ''' GetAllVouchers handle CASH, CREDIT, TRANSFER and BANK.
    ''' </summary>
    Enum PayMode
        CASH = 1
        CREDIT = 2
        CONCESSION = 2
        TRANSFER = 3
        BANK = 4
    End Enum
    ''' <summary>
    ''' Choice passed to GetClosingBalanceStatement: CREDIT keeps accounts whose stored closing
    ''' balance is positive, DEBIT those with a negative one, ALL keeps both.
    ''' </summary>
    Enum AccountType
        ALL = 1
        CREDIT = 2
        DEBIT = 3
    End Enum
    ''' <summary>
    ''' Chooses the ORDER BY clause of the ledger and voucher reports; VOUCHER_TYPE groups rows by
    ''' type and orders each group by time.
    ''' </summary>
    Enum LedgerOrderBy
        DATE_TIME = 0
        VOUCHER_TYPE = 1
    End Enum

#End Region
    'Properties
    Public Property BudgetValue() As Double
        Get
            Return _BudgetValue
        End Get
        Set(ByVal value As Double)
            ' Each assignment is written straight to this account's master row for the year, with
            ' no check on the value.
            _BudgetValue = value
            _MySQL = "UPDATE ST_AccountsM SET BudgetValue=" & _BudgetValue & " WHERE AccountsMAutoID='" & _AccountsMAutoID & "' AND YearID='" & _YearID & "'"
            DB.Execute(_MySQL)
        End Set
    End Property

    ''' <summary>
    ''' Reading returns the cached value. Setting is ignored when the same reference already has a
    ''' master row in an earlier year, because that value is then written by the earlier year's
    ''' UpdateClosingBalance.
    ''' </summary>
    Public Property OpeningBalance() As Double
        Get
            Return _OpeningBalance
        End Get
        Set(ByVal value As Double)
            Dim AccountCount As Int32
            ' YearID is compared as text, so a row counts as earlier only if its key sorts before
            ' this one; for example, "20222023" sorts before "20232024".
            _MySQL = "SELECT COUNT(ReferenceAutoID) AS AccountCount FROM ST_AccountsM  WHERE(ReferenceAutoID = '" & SqlText(_ReferenceAutoID) & "') AND YearID<'" & SqlText(_YearID) & "'"

            Dim dr As OleDb.OleDbDataReader = DB.LoadDataReader(_MySQL)
            AccountCount = 0

            If dr.Read Then
                AccountCount = dr("AccountCount")
            End If
            dr.Close()

            ' The exit is silent: the caller gets no error and _OpeningBalance keeps its old
            ' value.
            If AccountCount > 0 Then
                Exit Property
            End If

            _OpeningBalance = value

            _MySQL = "UPDATE ST_AccountsM SET OpeningBalance=" & _OpeningBalance & " WHERE AccountsMAutoID='" & _AccountsMAutoID & "' AND YearID='" & _YearID & "'"
            DB.Execute(_MySQL)
            ' Recomputing at once keeps ClosingBalance equal to the new opening plus the net
            ' vouchers, and passes that result on as next year's opening balance.
            UpdateClosingBalance()
        End Set
    End Property

    ''' <summary>
    ''' Read-only; the constructor seeds it and only UpdateClosingBalance changes it afterwards.
    ''' </summary>
    Public ReadOnly Property ClosingBalance() As Double
        Get
            Return _ClosingBalance
        End Get
    End Property
    'Store
    Public ReadOnly Property VoucherTypes() As DataTable
        Get
            ' These properties return the instance's own tables, so a caller that edits one also
            ' changes what LoadVouchers resolves against.
            Return _VoucherTypes
        End Get
    End Property

    Public ReadOnly Property VoucherTags() As DataTable
        Get
            Return _VoucherTag
        End Get
    End Property

    Public ReadOnly Property PayModes() As DataTable
        Get
            Return _PayModes
        End Get
    End Property

    Public ReadOnly Property AccountTypes() As DataTable
        Get
            Return _AccountType
        End Get
    End Property
    '****
    'Start Sub routines
    '****
    ''' <summary>
    ''' New account using only there autoid
    ''' </summary>
    ''' <param name="YearID"></param>
    ''' <remarks></remarks>
    Sub New(ByVal YearID As String)
        ' Year-only instance: no master row is loaded and _AccountsMAutoID stays Nothing. It suits
        ' the year-wide reports and the methods that take their own reference ID.
        _YearID = YearID
        _TodaysDate = DB.GetDateTime(0)

        InitialiseTables()
    End Sub

    ''' <summary>
    ''' Single-account instance: loads or creates this year's master row for the reference, caches
    ''' its key and balances, and also makes sure a master row exists for the next year.
    ''' </summary>
    Sub New(ByVal ReferenceAutoID As String, ByVal YearID As String)
        _YearID = YearID
        _ReferenceAutoID = ReferenceAutoID
        _TodaysDate = DB.GetDateTime(0)
        InitialiseTables()


        ' Passing YearID as the reference year marks a row created here as opened in this year;
        ' next year's row is given this row's AccountOpeningYearID instead.
        _AccountM = GetAccountM(ReferenceAutoID, YearID, YearID)
        ' GUID key of this year's master row; LoadVouchers, AddVoucher, UpdateClosingBalance,
        ' Delete and the other single-account queries all filter on it.
        _AccountsMAutoID = _AccountM("AccountsMAutoID")
        ' ToString turns a DBNull column into an empty string, which Val reads as 0.
        _BudgetValue = Val(_AccountM("BudgetValue").ToString)
        _OpeningBalance = Val(_AccountM("OpeningBalance").ToString)
        _ClosingBalance = Val(_AccountM("ClosingBalance").ToString)
        'all accounts auto add next year
        GetAccountM(_ReferenceAutoID, GetNextYearID(_YearID), _AccountM("AccountOpeningYearID"))

        Call GetTotalVoucherCount()
    End Sub

    ''' <summary>
    ''' Takes characters five to eight of the key and appends that number plus one, so "20232024"
    ''' gives "2024" followed by "2025", that is "20242025". A key shorter than eight characters
    ''' makes Substring throw; the exception is swallowed and Nothing is returned.
    ''' </summary>
    Private Function GetNextYearID(ByVal CurrentYearID As String) As String
        Dim NextYearID As String = Nothing
        Try
            NextYearID = CurrentYearID.Substring(4, 4) & (Val(CurrentYearID.Substring(4, 4)) + 1).ToString
        Catch ex As Exception

        End Try
        Return NextYearID
    End Function

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal; for example, it's
    ''' becomes it''s.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Find-or-create for a master row keyed by reference and year. When no undeleted row exists,
    ''' it inserts one with a new GUID, all balances at 0 and ReferenceYearID as the opening year,
    ''' then runs the same SELECT again and returns the first row.
    ''' </summary>
    Private Function GetAccountM(ByVal ReferenceAutoId As String, ByVal YearID As String, ByVal ReferenceYearID As String) As DataRow
        Dim Dt As New DataTable
        ' This local variable shadows the SqlText function, which is why the calls below use
        ' Me.SqlText.
        Dim SqlText As String
        Dim InsQuery As String

        Try

            'Check accounts master id
            SqlText = "SELECT * FROM ST_AccountsM WHERE ReferenceAutoID ='" & Me.SqlText(ReferenceAutoId) & "' AND YearID='" & Me.SqlText(YearID) & "' AND IsDeleted=0"
            Dt = DB.ExecuteQuery(SqlText)
            'Add account master table
            If Dt.Rows.Count = 0 Then

                InsQuery = "INSERT INTO [ST_AccountsM](AccountsMAutoID,ReferenceAutoID,YearID,AccountOpeningYearID,OpeningBalance,ClosingBalance,AutoChargedValue,ReceiptValue,PaymentValue,BudgetValue,IsDeleted) VALUES('" & System.Guid.NewGuid.ToString & "','" & Me.SqlText(ReferenceAutoId) & "','" & Me.SqlText(YearID) & "','" & Me.SqlText(ReferenceYearID) & "',0,0,0,0,0,0,0)"
                DB.Execute(InsQuery)

                ' The SELECT is repeated so the returned row is the stored one, including the
                ' generated GUID key.
                Dt = DB.ExecuteQuery(SqlText)
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Dt.Rows(0)

    End Function

    ''' <summary>
    ''' Lists this account's undeleted vouchers for the year, oldest first, optionally narrowed to
    ''' one type and a date range. It adds VoucherType, PaymentType and PayMode text columns
    ''' resolved from the in-memory lookup tables.
    ''' </summary>
    Function LoadVouchers(Optional ByVal VoucherType As VoucherType = AccountsLib.VoucherType.ALL, Optional ByVal FromDate As Date = Nothing, Optional ByVal ToDate As Date = Nothing) As DataTable
        Dim DT As New DataTable
        Try

            ' ALL leaves out the type condition; any other value adds "VoucherTypeID=n". In both
            ' templates the varVoucherDate token marks where the date clause goes.
            If VoucherType = AccountsLib.VoucherType.ALL Then
                'This will load all types of vouchers
                _MySQL = " SELECT AccountsDAutoID,ReferenceKeyID,AccountsMAutoID,VoucherNumber,VoucherDateTime AS VoucherDate,VoucherValue,PayModeID,VoucherTagID,VoucherNarration,VoucherTypeID FROM ST_AccountsD WHERE AccountsMAutoID='" & _AccountsMAutoID & "' AND YearID=" & _YearID & " AND IsDeleted=0 varVoucherDate ORDER BY VoucherDateTime ASC"
            Else
                'This will load only selected voucher type, for example: Credit voucher type
                _MySQL = " SELECT AccountsDAutoID,ReferenceKeyID,AccountsMAutoID,VoucherNumber,VoucherDateTime AS VoucherDate,VoucherValue,PayModeID,VoucherTagID,VoucherNarration,VoucherTypeID FROM ST_AccountsD WHERE AccountsMAutoID='" & _AccountsMAutoID & "' AND YearID=" & _YearID & " AND VoucherTypeID=" & VoucherType & " AND IsDeleted=0 varVoucherDate ORDER BY VoucherDateTime ASC"
            End If


            ' A Date left at Nothing is Date.MinValue, so the range is applied only when both ends
            ' are given; with either end missing, the whole year is listed. The end date gets "
            ' 23:59:59" appended so vouchers from later in that day are included.
            If FromDate = Nothing Or ToDate = Nothing Then
                'There is no user selected date to lookup vouchers
                _MySQL = _MySQL.Replace("varVoucherDate", Nothing)
            Else
                'User selected date is found for lookup
                _MySQL = _MySQL.Replace("varVoucherDate", " AND VoucherDateTime BETWEEN '" & FromDate & "' AND '" & ToDate & " 23:59:59'")
            End If

            ' The three text columns are added to the query result after it returns, so they start
            ' empty on every row.
            DT = DB.ExecuteQuery(_MySQL)


            'Get all types of voucher value from related tables
            DT.Columns.Add("VoucherType", System.Type.GetType("System.String"))
            DT.Columns.Add("PaymentType", System.Type.GetType("System.String"))
            DT.Columns.Add("PayMode", System.Type.GetType("System.String"))

            ' Each lookup uses a filter such as "ValueColumn=2"; when no row matches, that text
            ' column stays empty for the voucher.
            For Each dr As DataRow In DT.Rows
                'Add payment type and voucher types name from memory tables
                Dim drs As DataRow()
                drs = _VoucherTag.Select("ValueColumn=" & dr("VoucherTagID") & "")
                If drs.Length > 0 Then
                    dr("PaymentType") = drs(0)("DisplayColumn")
                End If
                drs = _PayModes.Select("ValueColumn=" & dr("PayModeID") & "")
                If drs.Length > 0 Then
                    dr("PayMode") = drs(0)("DisplayColumn")
                End If
                drs = _VoucherTypes.Select("ValueColumn=" & dr("VoucherTypeID") & "")
                If drs.Length > 0 Then
                    dr("VoucherType") = drs(0)("DisplayColumn")
                End If
            Next

        Catch ex As Exception
            ShowError(Err)
        End Try
        Return DT
    End Function


    ''' <summary>
    ''' Add a new Voucher. 
    ''' </summary>
    ''' <param name="ReferenceAutoID"></param>
    ''' <param name="VoucherType"></param>
    ''' <param name="VoucherDateTime"></param>
    ''' <param name="VoucherValue"></param>
    ''' <param name="VoucherNarration"></param>
    ''' <param name="VoucherBatchID">Set '0' to automatically create a new batch ID, or else get batch id for a perticuar voucher</param>
    ''' <param name="VoucherTagID"></param>
    ''' <param name="PayModeID"></param>
    ''' <param name="IsAutoVoucher"></param>
    ''' <remarks></remarks>
    Function AddVoucher(ByVal ReferenceAutoID As String, ByVal VoucherType As VoucherType, ByVal VoucherDateTime As Date, ByVal VoucherValue As Double, ByVal VoucherNarration As String, Optional ByVal VoucherBatchID As Int32 = 0, Optional ByVal VoucherTagID As VoucherTag = VoucherTag.FULL, Optional ByVal PayModeID As PayMode = PayMode.CASH, Optional ByVal IsAutoVoucher As Boolean = False, Optional ByVal ControlReferenceID As String = Nothing) As Int32
        ' Inserts one voucher row for this account and returns its batch ID. Passing that ID into
        ' later calls groups several vouchers in one batch, which Delete and
        ' DeleteUsingControlReferenceID then mark deleted together.
        Try
            'Generate Batch ID if not exists

            If VoucherBatchID = 0 Then
                ' A new batch takes the highest batch ID in the year plus one.
                VoucherBatchID = GetBatchID()
            End If

            ' The serial number is the count of every voucher row in the year, deleted ones
            ' included, plus one. The voucher number runs per type: the highest number of that
            ' type in the year plus one.
            Dim VoucherSerialNumber As Int32 = GetVoucherSerialNumber() 'Get Serial number
            Dim VoucherNumber As Int32 = GetVoucherNumber(VoucherType) 'Get Next Voucher Number
            ' VoucherValue is written with InvariantCulture so its decimal separator is a point
            ' whatever the machine's locale; IsAutoVoucher is concatenated as its Boolean text.
            _MySQL = "INSERT INTO [ST_AccountsD](AccountsDAutoID,AccountsMAutoID,ReferenceKeyID,YearID,VoucherTypeID,VoucherBatchID,VoucherSerialNumber,VoucherNumber,VoucherDateTime,VoucherValue,VoucherTagID,PayModeID,VoucherNarration,IsAutoVoucher,ControlReferenceID,IsDeleted) VALUES('" & System.Guid.NewGuid.ToString & "','" & _AccountsMAutoID & "','" & SqlText(ReferenceAutoID) & "','" & SqlText(_YearID) & "'," & VoucherType & ",'" & VoucherBatchID & "','" & VoucherSerialNumber & "','" & VoucherNumber & "','" & FormatText(VoucherDateTime, FormatType.DATE_TIME, 0) & "'," & VoucherValue.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & VoucherTagID & "," & PayModeID & ",'" & Replace(VoucherNarration, "'", "''") & "'," & IsAutoVoucher & ",'" & SqlText(ControlReferenceID) & "',0)"
            DB.Execute(_MySQL)
            'New Voucher Added Adjust Closing Balance
            UpdateClosingBalance()

        Catch ex As Exception
            ShowError(Err)
        End Try
        ' If an error is caught, it is shown and the batch ID is still returned, whether or not
        ' the row was written.
        Return VoucherBatchID
    End Function
    ''' <summary>
    ''' Return new BatchID for all works
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetBatchID() As Int32
        ' Starts at 1 so that the first batch is 1 even if no row is read.
        Dim Result As Int32 = 1
        Try
            ' IIF(ISNULL(MAX(...))) turns a year with no vouchers into 0, so the first batch of a
            ' year is 1.
            Dim SqlText As String = "SELECT IIF(ISNULL(MAX(VoucherBatchID)),0,MAX(VoucherBatchID)) AS VoucherBatchID FROM ST_AccountsD WHERE YearID=" & _YearID & ""
            Dim dr As OleDb.OleDbDataReader = DB.LoadDataReader(SqlText)
            If dr.Read = True Then
                Result = Val(dr("VoucherBatchID").ToString) + 1
            End If
            dr.Close()
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Returns 0 only when the query fails; otherwise it returns at least 1.
    ''' </summary>
    Private Function GetVoucherSerialNumber() As Int32
        Dim Result As Int32 = 0
        Try
            ' Uses COUNT, not MAX, so the next serial number follows the row count. For example,
            ' with 41 rows in the year, the next voucher gets 42.
            _MySQL = "SELECT COUNT(VoucherSerialNumber) AS SerialNumber FROM ST_AccountsD WHERE YearID='" & _YearID & "'"
            Dim dr As OleDb.OleDbDataReader = DB.LoadDataReader(_MySQL)
            If dr.Read = True Then
                Result = Val(dr("SerialNumber").ToString) + 1
            End If
            dr.Close()
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Numbers each voucher type separately. For example, if payments run up to 7 and receipts up
    ''' to 12, the next payment gets 8 and the next receipt gets 13.
    ''' </summary>
    Private Function GetVoucherNumber(ByVal VoucherType As VoucherType) As Int32
        Dim Result As Int32 = 0
        Try
            _MySQL = "SELECT IIF(ISNULL(MAX(VoucherNumber)),0,MAX(VoucherNumber)) AS VoucherNumber FROM ST_AccountsD WHERE VoucherTypeID=" & VoucherType & " AND YearID=" & _YearID
            Dim dr As OleDb.OleDbDataReader = DB.LoadDataReader(_MySQL)
            If dr.Read = True Then
                Result = Val(dr("VoucherNumber").ToString) + 1
            End If
            dr.Close()
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Counts the undeleted vouchers linked to this master row; returns 0 when nothing is read or
    ''' an error is caught.
    ''' </summary>
    Function GetTotalVoucherCount() As Int32
        Dim Result As Int32 = 0
        Try
            _MySQL = "SELECT COUNT(AccountsMAutoID) AS VoucherCount FROM ST_AccountsD WHERE AccountsMAutoID='" & _AccountsMAutoID & "' AND IsDeleted=0"
            Dim dr As OleDb.OleDbDataReader = DB.LoadDataReader(_MySQL)
            If dr.Read = True Then
                Result = Val(dr("VoucherCount").ToString)
            End If
            dr.Close()
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Result

    End Function

#Region "Initilise tables which are stored in memory"
    'Initialise voucher types
    Private Sub InitialiseTables()
        ' Builds all four lookup tables fresh for each instance; both constructors call this
        ' before anything can call LoadVouchers.
        LoadVoucherType()
        LoadVoucherTag()
        LoadAccountType()
        LoadPayMode()
    End Sub

    ''' <summary>
    ''' The labels match GetVoucherTypeText; the (+) or (-) shows which side the type is summed on
    ''' in the balances.
    ''' </summary>
    Private Sub LoadVoucherType()
        Dim dr As DataRow
        _VoucherTypes = New DataTable
        dr = _VoucherTypes.NewRow

        Try
            _VoucherTypes.Columns.Add("ValueColumn", System.Type.GetType("System.Int16"))
            _VoucherTypes.Columns.Add("DisplayColumn", System.Type.GetType("System.String"))

            dr("ValueColumn") = AccountsLib.VoucherType.RECIEPT
            dr("DisplayColumn") = "Reciept (+)"
            _VoucherTypes.Rows.Add(dr)

            dr = _VoucherTypes.NewRow
            dr("ValueColumn") = AccountsLib.VoucherType.PAYMENT
            dr("DisplayColumn") = "Payment (-)"
            _VoucherTypes.Rows.Add(dr)

            dr = _VoucherTypes.NewRow
            dr("ValueColumn") = AccountsLib.VoucherType.CREDIT_VOUCHER
            dr("DisplayColumn") = "Credit Voucher (+)"
            _VoucherTypes.Rows.Add(dr)

            dr = _VoucherTypes.NewRow
            dr("ValueColumn") = AccountsLib.VoucherType.DEBIT_VOUCHER
            dr("DisplayColumn") = "Debit Voucher (-)"
            _VoucherTypes.Rows.Add(dr)

            dr = _VoucherTypes.NewRow
            dr("ValueColumn") = AccountsLib.VoucherType.TDS_CREDIT_VOUCHER
            dr("DisplayColumn") = "TDS Credit Voucher (+)"
            _VoucherTypes.Rows.Add(dr)

            dr = _VoucherTypes.NewRow
            dr("ValueColumn") = AccountsLib.VoucherType.TDS_DEBIT_VOUCHER
            dr("DisplayColumn") = "TDS Debit Voucher (-)"
            _VoucherTypes.Rows.Add(dr)

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the table of FULL, PART and ADVANCE tags that LoadVouchers uses to fill its
    ''' PaymentType column.
    ''' </summary>
    Private Sub LoadVoucherTag()

        _VoucherTag = New DataTable

        Try

            _VoucherTag.Columns.Add("ValueColumn", System.Type.GetType("System.Int16"))
            _VoucherTag.Columns.Add("DisplayColumn", System.Type.GetType("System.String"))

            Dim dr As DataRow
            dr = _VoucherTag.NewRow
            dr("ValueColumn") = AccountsLib.VoucherTag.FULL
            dr("DisplayColumn") = "Full"
            _VoucherTag.Rows.Add(dr)

            dr = _VoucherTag.NewRow
            dr("ValueColumn") = AccountsLib.VoucherTag.PART
            dr("DisplayColumn") = "Part"
            _VoucherTag.Rows.Add(dr)

            dr = _VoucherTag.NewRow
            dr("ValueColumn") = AccountsLib.VoucherTag.ADVANCE
            dr("DisplayColumn") = "Advance"
            _VoucherTag.Rows.Add(dr)

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Builds rows for CASH, CREDIT, TRANSFER and BANK only; CONCESSION gets no row of its own.
    ''' </summary>
    Private Sub LoadPayMode()
        Dim dr As DataRow
        _PayModes = New DataTable
        dr = _PayModes.NewRow

        Try
            _PayModes.Columns.Add("ValueColumn", System.Type.GetType("System.Int16"))
            _PayModes.Columns.Add("DisplayColumn", System.Type.GetType("System.String"))

            dr("ValueColumn") = AccountsLib.PayMode.CASH
            dr("DisplayColumn") = "Cash"
            _PayModes.Rows.Add(dr)

            dr = _PayModes.NewRow
            dr("ValueColumn") = AccountsLib.PayMode.CREDIT
            dr("DisplayColumn") = "Credit"
            _PayModes.Rows.Add(dr)

            dr = _PayModes.NewRow
            dr("ValueColumn") = AccountsLib.PayMode.TRANSFER
            dr("DisplayColumn") = "Transfer"
            _PayModes.Rows.Add(dr)

            dr = _PayModes.NewRow
            dr("ValueColumn") = AccountsLib.PayMode.BANK
            dr("DisplayColumn") = "Bank"
            _PayModes.Rows.Add(dr)

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the ALL, CREDIT and DEBIT rows, a list for choosing the account type passed to
    ''' GetClosingBalanceStatement.
    ''' </summary>
    Private Sub LoadAccountType()
        Dim dr As DataRow
        _AccountType = New DataTable
        dr = _AccountType.NewRow
        Try

            _AccountType.Columns.Add("ValueColumn", System.Type.GetType("System.Int16"))
            _AccountType.Columns.Add("DisplayColumn", System.Type.GetType("System.String"))

            dr("ValueColumn") = AccountsLib.AccountType.ALL
            dr("DisplayColumn") = "All"
            _AccountType.Rows.Add(dr)

            dr = _AccountType.NewRow
            dr("ValueColumn") = AccountsLib.AccountType.CREDIT
            dr("DisplayColumn") = "Credit"
            _AccountType.Rows.Add(dr)

            dr = _AccountType.NewRow
            dr("ValueColumn") = AccountsLib.AccountType.DEBIT
            dr("DisplayColumn") = "Debit"
            _AccountType.Rows.Add(dr)

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#End Region

#Region "Get Static Text"
    ''' <summary>
    ''' Gives the same labels as _VoucherTypes through a Select Case. ALL or any unlisted value
    ''' returns Nothing, and unlike the other two text functions it ignores exceptions instead of
    ''' showing them.
    ''' </summary>
    Function GetVoucherTypeText(ByVal VoucherTypeID As VoucherType) As String
        Dim Str As String = Nothing
        Try

            Select Case VoucherTypeID
                Case AccountsLib.VoucherType.CREDIT_VOUCHER
                    Str = "Credit Voucher (+)"

                Case AccountsLib.VoucherType.DEBIT_VOUCHER
                    Str = "Debit Voucher (-)"

                Case AccountsLib.VoucherType.RECIEPT
                    Str = "Reciept (+)"

                Case AccountsLib.VoucherType.PAYMENT
                    Str = "Payment (-)"

                Case AccountsLib.VoucherType.TDS_CREDIT_VOUCHER
                    Str = "TDS Credit Voucher (+)"

                Case AccountsLib.VoucherType.TDS_DEBIT_VOUCHER
                    Str = "TDS Debit Voucher (-)"

            End Select
        Catch ex As Exception
        End Try
        Return Str
    End Function
    ''' <summary>
    ''' Returns Nothing for values outside the four listed modes. CONCESSION has the same numeric
    ''' value as CREDIT, so it reads as "Credit".
    ''' </summary>
    Function GetPaymentModeText(ByVal PayModeID As PayMode) As String
        Dim Str As String = Nothing
        Try

            Select Case PayModeID
                Case AccountsLib.PayMode.CASH
                    Str = "Cash"

                Case AccountsLib.PayMode.CREDIT
                    Str = "Credit"
                Case AccountsLib.PayMode.TRANSFER
                    Str = "Transfer"
                Case AccountsLib.PayMode.BANK
                    Str = "Bank"

            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Str
    End Function


    ''' <summary>
    ''' Returns Nothing for values other than FULL, PART and ADVANCE.
    ''' </summary>
    Function GetVoucherTagText(ByVal VoucherTagID As VoucherTag) As String

        Dim Str As String = Nothing
        Try

            Select Case VoucherTagID
                Case AccountsLib.VoucherTag.FULL
                    Str = "Full"

                Case AccountsLib.VoucherTag.PART
                    Str = "Part"

                Case AccountsLib.VoucherTag.ADVANCE
                    Str = "Advance"

            End Select
        Catch ex As Exception
            ShowError(Err)

        End Try
        Return Str
    End Function
#End Region


    ''' <summary>
    ''' Recomputes this account's closing balance for the year as opening plus credit-type vouchers
    ''' minus debit-type vouchers. It stores the result on this year's master row and copies it into
    ''' next year's master row as that year's opening balance.
    ''' </summary>
    Function UpdateClosingBalance() As Double
        Dim CreditVoucher, DebitVoucher As Double
        CreditVoucher = 0
        DebitVoucher = 0

        Try
            _MySQL = "SELECT SUM(VoucherValue) AS CreditVoucherValue FROM ST_AccountsD WHERE AccountsMAutoID='" & _AccountsMAutoID & "' AND VoucherTypeID IN(" & VoucherType.CREDIT_VOUCHER & "," & VoucherType.RECIEPT & "," & VoucherType.TDS_CREDIT_VOUCHER & ") AND YearID='" & _YearID & "' AND IsDeleted=0"
            Dim dr As OleDb.OleDbDataReader = DB.LoadDataReader(_MySQL)
            If dr.Read Then
                ' SUM over no rows returns NULL; ToString makes it an empty string and Val turns
                ' that into 0.
                CreditVoucher = Val(dr("CreditVoucherValue").ToString)
            End If
            dr.Close()

            _MySQL = "SELECT SUM(VoucherValue) AS DebitVoucherValue FROM ST_AccountsD WHERE AccountsMAutoID='" & _AccountsMAutoID & "' AND VoucherTypeID IN(" & VoucherType.DEBIT_VOUCHER & "," & VoucherType.PAYMENT & "," & VoucherType.TDS_DEBIT_VOUCHER & ") AND YearID='" & _YearID & "' AND IsDeleted=0"
            dr = DB.LoadDataReader(_MySQL)
            If dr.Read Then
                DebitVoucher = Val(dr("DebitVoucherValue").ToString)
            End If
            dr.Close()

            ' Uses the cached _OpeningBalance. For example, an opening of 100, receipts and credit
            ' vouchers of 250 and payments of 80 give a closing balance of 270.
            _ClosingBalance = (CreditVoucher - DebitVoucher) + _OpeningBalance

            _MySQL = "UPDATE  ST_AccountsM SET ClosingBalance=" & _ClosingBalance.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE AccountsMAutoID='" & _AccountsMAutoID & "' AND YearID=" & _YearID
            DB.Execute(_MySQL)


            ' Matched by reference and next year's key, so the next-year row made by the
            ' constructor receives this year's result as its opening balance.
            _MySQL = "UPDATE  ST_AccountsM SET OpeningBalance=" & _ClosingBalance.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE ReferenceAutoID='" & SqlText(_ReferenceAutoID) & "' AND YearID=" & GetNextYearID(_YearID)
            DB.Execute(_MySQL)

        Catch ex As Exception
            ShowError(Err)
        End Try
        Return _ClosingBalance
    End Function


    ''' <summary>
    ''' Marks deleted the whole batch of this account's latest undeleted voucher of the given type,
    ''' the one with the highest VoucherNumber, and then recomputes the closing balance.
    ''' </summary>
    Sub Delete(ByVal VoucherTypeID As VoucherType)
        'Get Voucher Details
        Dim VoucherBatchID As Double = 0, YearID As String = Nothing
        Try
            _MySQL = "SELECT TOP 1 * FROM ST_AccountsD WHERE AccountsMAutoID='" & _AccountsMAutoID & "' AND VoucherTypeID=" & VoucherTypeID & " AND IsDeleted=0  ORDER BY VoucherNumber DESC"
            Dim dr As OleDb.OleDbDataReader = DB.LoadDataReader(_MySQL)
            If dr.Read Then
                VoucherBatchID = dr("VoucherBatchID")
                YearID = dr("YearID").ToString
            End If
            dr.Close()

            ' The batch condition has no account filter, so every voucher in that batch and year
            ' is marked deleted, whichever account it belongs to; afterwards only this instance's
            ' balance is recomputed.
            _MySQL = "UPDATE ST_AccountsD SET IsDeleted=1 WHERE VoucherBatchID = '" & VoucherBatchID & "' AND YearID='" & SqlText(YearID) & "'"
            DB.Execute(_MySQL)
            UpdateClosingBalance()

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    '''Delte All Voucher with that ControlRefernceID
    ''' </summary>
    ''' <param name="ControlReferenceID"></param>
    ''' <remarks></remarks>
    Sub DeleteUsingControlReferenceID(ByVal ControlReferenceID As String)
        'Get Voucher Details
        Dim VoucherBatchID As Double = 0, YearID As String = Nothing
        ' Works like Delete, except that the voucher is found by ControlReferenceID across all
        ' accounts and years; the match with the highest VoucherNumber decides the batch.
        Try
            _MySQL = "SELECT TOP 1 * FROM ST_AccountsD WHERE ControlReferenceID='" & SqlText(ControlReferenceID) & "' AND IsDeleted=0  ORDER BY VoucherNumber DESC"
            Dim dr As OleDb.OleDbDataReader = DB.LoadDataReader(_MySQL)
            If dr.Read Then
                VoucherBatchID = dr("VoucherBatchID")
                YearID = dr("YearID").ToString
            End If
            dr.Close()

            _MySQL = "UPDATE ST_AccountsD SET IsDeleted=1 WHERE VoucherBatchID = '" & VoucherBatchID & "' AND YearID='" & SqlText(YearID) & "'"
            DB.Execute(_MySQL)
            ' This recomputes the balance of the account this instance was built for, which need
            ' not be the account that owned the deleted voucher.
            UpdateClosingBalance()

        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' With no ID, it wraps this account's most recent voucher of the year by VoucherDateTime; with
    ''' an ID, it wraps that voucher if it is not deleted. When nothing matches, or after an error,
    ''' it returns a new AccountsD rather than Nothing.
    ''' </summary>
    Function GetVoucherDetails(Optional ByVal AccountDAutoID As String = Nothing) As AccountsD
        Try
            Dim Dt As DataTable
            ' In VB an empty string also equals Nothing, so passing "" selects the latest voucher
            ' as well.
            If AccountDAutoID = Nothing Then
                _MySQL = "SELECT TOP 1 * FROM ST_AccountsD WHERE AccountsMAutoID='" & _AccountsMAutoID & "' AND YearID='" & _YearID & "' AND IsDeleted=0 ORDER BY VoucherDateTime DESC"
            Else
                _MySQL = "SELECT * FROM ST_AccountsD WHERE AccountsDAutoID='" & SqlText(AccountDAutoID) & "' AND IsDeleted=0 "
            End If

            Dt = DB.ExecuteQuery(_MySQL)

            If Dt.Rows.Count > 0 Then
                Return New AccountsD(Dt.Rows(0))
            End If

        Catch ex As Exception
            ShowError(Err)
        End Try
        Return New AccountsD
    End Function

    ''' <summary>
    ''' Get a particular ledger account
    ''' </summary>
    ''' <param name="FromDate"></param>
    ''' <param name="ToDate"></param>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Function GetLedger(ByVal ReferenceAutoID As String, ByVal FromDate As Date, ByVal ToDate As Date, Optional ByVal OrderBy As LedgerOrderBy = LedgerOrderBy.DATE_TIME) As DataTable


        ' Builds a statement for one reference over a date range. It has an opening row, a blank
        ' spacer, the vouchers with each value placed under Debit or Credit, another spacer, a
        ' Total row, a spacer and a Closing Balance row; the helper columns are dropped at the
        ' end.
        Dim Result As New DataTable

        Dim OpeningBalance As Double = 0

        Try
            ' The opening figure is the balance at the end of the day before FromDate: this year's
            ' stored opening plus the vouchers dated before the range.
            OpeningBalance = GetClosingBalance(ReferenceAutoID, FromDate.AddDays(-1))

            ' Debit and Credit start as 0.0 so the loop can fill them with numbers. VoucherTypeID
            ' and VoucherValue are carried along for classifying rows and for the totals.
            _MySQL = " SELECT FORMAT(VoucherDateTime,'dd MMM yyyy') AS [Date], VoucherNumber AS [Number], '' AS [Type], 0.0 AS Debit, 0.0 AS Credit, '' AS [@], VoucherNarration  AS Narration, VoucherTypeID,VoucherValue " & _
                            " FROM ST_AccountsD " & _
                            " WHERE VoucherDateTime BETWEEN '" & FormatText(FromDate, FormatType.DATE_STRING, 0) & "' AND '" & FormatText(ToDate, FormatType.DATE_STRING, 0) & " 23:59:59' " & _
                            " AND ReferenceKeyID='" & SqlText(ReferenceAutoID) & "' AND YearID='" & SqlText(_YearID) & "' AND IsDeleted=0 varOrderBy"

            Select Case OrderBy
                Case LedgerOrderBy.DATE_TIME
                    _MySQL = _MySQL.Replace("varOrderBy", "ORDER BY VoucherDateTime")
                Case LedgerOrderBy.VOUCHER_TYPE
                    _MySQL = _MySQL.Replace("varOrderBy", "ORDER BY VoucherTypeID,VoucherDateTime")
            End Select

            Dim DataTable As DataTable = DB.ExecuteQuery(_MySQL)

            ' With no vouchers in the range, an empty table is returned, with no opening or
            ' closing row.
            If DataTable.Rows.Count = 0 Then
                Return Result
            End If

            ' Clone copies only the columns, so each row is added explicitly with NewRow or
            ' ImportRow.
            Dim TempTable As DataTable = DataTable.Clone
            Dim dr As DataRow

            dr = TempTable.NewRow
            dr("Date") = FormatText(FromDate, FormatType.DATE_STRING, 0)
            dr("Type") = "Opening Balance"

            ' A zero or negative opening goes under Debit with its sign kept; for example, -40
            ' shows as Debit -40.
            If OpeningBalance > 0 Then
                dr("Credit") = OpeningBalance
            Else
                dr("Debit") = OpeningBalance
            End If

            TempTable.Rows.Add(dr)

            ' A blank row used only as a visual spacer; it has no VoucherTypeID, so the totals
            ' below skip it.
            dr = TempTable.NewRow
            TempTable.Rows.Add(dr)
            'Arrange debit and credit values
            For Each row As DataRow In DataTable.Rows
                row("Type") = GetVoucherTypeText(row("VoucherTypeID").ToString)
                ' Types 1, 3 and 5 go under Credit; every other ID, including an unlisted one,
                ' goes under Debit.
                If row("VoucherTypeID") = AccountsLib.VoucherType.CREDIT_VOUCHER Or row("VoucherTypeID") = AccountsLib.VoucherType.RECIEPT Or row("VoucherTypeID") = AccountsLib.VoucherType.TDS_CREDIT_VOUCHER Then
                    row("Credit") = row("VoucherValue")
                Else
                    row("Debit") = row("VoucherValue")
                End If
                TempTable.ImportRow(row)
            Next

            dr = TempTable.NewRow
            TempTable.Rows.Add(dr)

            dr = TempTable.NewRow
            dr("Type") = "Total"

            ' Summed over TempTable, where the opening and spacer rows have no VoucherTypeID and
            ' fall outside both IN lists. With no match, Compute returns DBNull and the total cell
            ' stays empty.
            dr("Debit") = TempTable.Compute("SUM(VoucherValue)", "VoucherTypeID IN(" & AccountsLib.VoucherType.DEBIT_VOUCHER & "," & AccountsLib.VoucherType.PAYMENT & "," & AccountsLib.VoucherType.TDS_DEBIT_VOUCHER & ")")
            dr("Credit") = TempTable.Compute("SUM(VoucherValue)", "VoucherTypeID IN(" & AccountsLib.VoucherType.CREDIT_VOUCHER & "," & AccountsLib.VoucherType.RECIEPT & "," & AccountsLib.VoucherType.TDS_CREDIT_VOUCHER & ")")

            TempTable.Rows.Add(dr)


            dr = TempTable.NewRow
            TempTable.Rows.Add(dr)

            dr = TempTable.NewRow
            dr("Type") = "Closing Balance"

            ' Worked from the query table instead of TempTable. For example, an opening of 500,
            ' credits of 200 and debits of 350 give 350, shown under Credit; Val turns an empty
            ' DBNull sum into 0.
            Dim Closing As Double = OpeningBalance + Val(DataTable.Compute("SUM(VoucherValue)", "VoucherTypeID IN(" & AccountsLib.VoucherType.CREDIT_VOUCHER & "," & AccountsLib.VoucherType.RECIEPT & "," & AccountsLib.VoucherType.TDS_CREDIT_VOUCHER & ")").ToString) - Val(DataTable.Compute("SUM(VoucherValue)", "VoucherTypeID IN(" & AccountsLib.VoucherType.DEBIT_VOUCHER & "," & AccountsLib.VoucherType.PAYMENT & "," & AccountsLib.VoucherType.TDS_DEBIT_VOUCHER & ")").ToString)

            If Closing > 0 Then
                dr("Credit") = Closing
            Else
                dr("Debit") = Closing
            End If

            TempTable.Rows.Add(dr)
            ' The helper columns are removed only after every Compute call that needs them has
            ' run.
            TempTable.Columns.Remove("VoucherTypeID")
            TempTable.Columns.Remove("VoucherValue")
            Result = TempTable
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Day book for one date across every account of the year. Each voucher gets its account's name
    ''' from the caller's AccountTable, using the given ID and name columns, along with its type
    ''' text and its value under Debit or Credit. A spacer and a Total row follow the vouchers.
    ''' </summary>
    Function GetDayBook(ByVal AccountTable As DataTable, ByVal TransactionDate As Date, ByVal AccountAutoIDColumn As String, ByVal AccountNameColumn As String, Optional ByVal OrderBy As LedgerOrderBy = LedgerOrderBy.DATE_TIME) As DataTable

        Dim Result As New DataTable

        Try

            ' There is no reference filter here, so every account's vouchers from that day are
            ' included.
            _MySQL = " SELECT '' AS [Account Name], VoucherNumber AS [Number], '' AS [Type], VoucherValue , 0.0 AS Debit, 0.0 AS Credit, '' AS [@], VoucherNarration  AS Narration, VoucherTypeID,ReferenceKeyID " & _
                             " FROM ST_AccountsD " & _
                             " WHERE VoucherDateTime" & _
                             " BETWEEN '" & FormatText(TransactionDate, FormatType.DATE_STRING, 0) & "' AND '" & FormatText(TransactionDate, FormatType.DATE_STRING, 0) & " 23:59:59' " & _
                             " AND YearID='" & _YearID & "' AND IsDeleted=0 varOrderBy"

            Select Case OrderBy
                Case LedgerOrderBy.DATE_TIME
                    _MySQL = _MySQL.Replace("varOrderBy", "ORDER BY VoucherDateTime")
                Case LedgerOrderBy.VOUCHER_TYPE
                    _MySQL = _MySQL.Replace("varOrderBy", "ORDER BY VoucherTypeID,VoucherDateTime")
            End Select

            ' An empty result returns a new table with no columns rather than the query's layout.
            Dim DataTable As DataTable = DB.ExecuteQuery(_MySQL)

            If DataTable.Rows.Count = 0 Then
                Return Result
            End If

            Dim TempTable As DataTable = DataTable.Clone
            'Arrange debit and credit values
            For Each row As DataRow In DataTable.Rows
                row("@") = "..."
                ' Accounts missing from AccountTable show as "[Unknown Account]".
                row("Account Name") = GetAccountName(row("ReferenceKeyID").ToString(), AccountTable, AccountAutoIDColumn, AccountNameColumn)
                row("Type") = GetVoucherTypeText(row("VoucherTypeID").ToString)
                If row("VoucherTypeID") = AccountsLib.VoucherType.CREDIT_VOUCHER Or row("VoucherTypeID") = AccountsLib.VoucherType.RECIEPT Or row("VoucherTypeID") = AccountsLib.VoucherType.TDS_CREDIT_VOUCHER Then
                    row("Credit") = row("VoucherValue")
                Else
                    row("Debit") = row("VoucherValue")
                End If
                TempTable.ImportRow(row)
            Next

            Dim dr As DataRow
            dr = TempTable.NewRow
            dr = TempTable.NewRow
            TempTable.Rows.Add(dr)

            dr = TempTable.NewRow
            dr("Type") = "Total"

            ' Sums VoucherValue by type over the imported voucher rows; the spacer row has no type
            ' and is left out.
            dr("Debit") = TempTable.Compute("SUM(VoucherValue)", "VoucherTypeID IN(" & AccountsLib.VoucherType.DEBIT_VOUCHER & "," & AccountsLib.VoucherType.PAYMENT & "," & AccountsLib.VoucherType.TDS_DEBIT_VOUCHER & ")")
            dr("Credit") = TempTable.Compute("SUM(VoucherValue)", "VoucherTypeID IN(" & AccountsLib.VoucherType.CREDIT_VOUCHER & "," & AccountsLib.VoucherType.RECIEPT & "," & AccountsLib.VoucherType.TDS_CREDIT_VOUCHER & ")")

            TempTable.Rows.Add(dr)
            TempTable.Columns.Remove("VoucherTypeID")
            TempTable.Columns.Remove("VoucherValue")
            ' ReferenceKeyID was needed only for the name lookup, so it is dropped along with the
            ' other helper columns.
            TempTable.Columns.Remove("ReferenceKeyID")
            Result = TempTable
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Lists vouchers for a date range with optional filters: a reference, where Nothing or ""
    ''' means all, one voucher type and one pay mode. The VoucherTypeSort and PayModeTypeSort flags
    ''' switch those two filters on rather than changing the order; only OrderBy sets the order.
    ''' </summary>
    Function GetVouchers(ByVal ReferenceAutoID As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal VoucherTypeSort As Boolean, ByVal PayModeTypeSort As Boolean, ByVal VoucherTypeID As VoucherType, ByVal PayModeID As PayMode, Optional ByVal OrderBy As LedgerOrderBy = LedgerOrderBy.DATE_TIME) As DataTable

        Dim Result As New DataTable

        Try

            ' Debit and Credit start as '' here, so they come back as text columns, and the
            ' amounts placed in them are held as text.
            _MySQL = " SELECT FORMAT(VoucherDateTime,'dd MMM yyyy') AS [Date], VoucherNumber AS [Number], '' AS [Type], VoucherValue ,'' AS [Payment Mode], '' AS Debit, '' AS Credit, '' AS [@], VoucherNarration  AS Narration,VoucherTypeID,PayModeID " & _
                            " FROM ST_AccountsD " & _
                            " WHERE VoucherDateTime BETWEEN '" & FormatText(FromDate, FormatType.DATE_STRING, 0) & "' AND '" & FormatText(ToDate, FormatType.DATE_STRING, 0) & " 23:59:59' " & _
                            " AND YearID='" & _YearID & "' " & _
                            " AND IsDeleted=0 " & _
                            " varReferenceAutoID varVoucherTypeSort varPayModeTypeSort varOrderBy"

            ' ReferenceAutoID <> Nothing is False for "" as well, so an empty string also lists
            ' every reference.
            If ReferenceAutoID <> Nothing Then
                _MySQL = _MySQL.Replace("varReferenceAutoID", " AND ReferenceKeyID='" & SqlText(ReferenceAutoID) & "'")
            Else
                _MySQL = _MySQL.Replace("varReferenceAutoID", Nothing)
            End If

            Select Case OrderBy
                Case LedgerOrderBy.DATE_TIME
                    _MySQL = _MySQL.Replace("varOrderBy", "ORDER BY VoucherDateTime")
                Case LedgerOrderBy.VOUCHER_TYPE
                    _MySQL = _MySQL.Replace("varOrderBy", "ORDER BY VoucherTypeID,VoucherDateTime")
            End Select

            ' Each case adds a single equality condition for the chosen voucher type.
            If VoucherTypeSort = True Then
                Select Case VoucherTypeID
                    Case VoucherType.CREDIT_VOUCHER
                        _MySQL = _MySQL.Replace("varVoucherTypeSort", " AND VoucherTypeID=" & VoucherType.CREDIT_VOUCHER & "")
                    Case VoucherType.DEBIT_VOUCHER
                        _MySQL = _MySQL.Replace("varVoucherTypeSort", " AND VoucherTypeID=" & VoucherType.DEBIT_VOUCHER & "")
                    Case VoucherType.PAYMENT
                        _MySQL = _MySQL.Replace("varVoucherTypeSort", " AND VoucherTypeID=" & VoucherType.PAYMENT & "")
                    Case VoucherType.RECIEPT
                        _MySQL = _MySQL.Replace("varVoucherTypeSort", " AND VoucherTypeID=" & VoucherType.RECIEPT & "")
                    Case VoucherType.TDS_CREDIT_VOUCHER
                        _MySQL = _MySQL.Replace("varVoucherTypeSort", " AND VoucherTypeID=" & VoucherType.TDS_CREDIT_VOUCHER & "")
                    Case VoucherType.TDS_DEBIT_VOUCHER
                        _MySQL = _MySQL.Replace("varVoucherTypeSort", " AND VoucherTypeID=" & VoucherType.TDS_DEBIT_VOUCHER & "")
                End Select
            Else
                _MySQL = _MySQL.Replace("varVoucherTypeSort", Nothing)
            End If
            ' Each case adds a single equality condition for the chosen pay mode.
            If PayModeTypeSort = True Then
                Select Case PayModeID
                    Case PayMode.CASH
                        _MySQL = _MySQL.Replace("varPayModeTypeSort", " AND PayModeID=" & PayMode.CASH & "")
                    Case PayMode.BANK
                        _MySQL = _MySQL.Replace("varPayModeTypeSort", " AND PayModeID=" & PayMode.BANK & "")
                    Case PayMode.CREDIT
                        _MySQL = _MySQL.Replace("varPayModeTypeSort", " AND PayModeID=" & PayMode.CREDIT & "")
                    Case PayMode.TRANSFER
                        _MySQL = _MySQL.Replace("varPayModeTypeSort", " AND PayModeID=" & PayMode.TRANSFER & "")
                End Select
            Else
                _MySQL = _MySQL.Replace("varPayModeTypeSort", Nothing)
            End If
            Dim DataTable As DataTable = DB.ExecuteQuery(_MySQL)

            ' When nothing matches, the raw query table is returned, still holding VoucherTypeID,
            ' VoucherValue and PayModeID, which the filled result drops.
            If DataTable.Rows.Count = 0 Then
                Return DataTable
            End If

            Dim TempTable As DataTable = DataTable.Clone
            'Add debit and credit if the voucher is credit otherwise add in debit column

            For Each row As DataRow In DataTable.Rows
                row("@") = "..."
                row("Type") = GetVoucherTypeText(row("VoucherTypeID").ToString)
                ' Mode text comes from GetPaymentModeText, so a CONCESSION voucher shows "Credit".
                row("Payment Mode") = GetPaymentModeText(row("PayModeID").ToString)
                If row("VoucherTypeID") = AccountsLib.VoucherType.CREDIT_VOUCHER Or row("VoucherTypeID") = AccountsLib.VoucherType.RECIEPT Or row("VoucherTypeID") = AccountsLib.VoucherType.TDS_CREDIT_VOUCHER Then
                    row("Credit") = row("VoucherValue")
                Else
                    row("Debit") = row("VoucherValue")
                End If
                TempTable.ImportRow(row)
            Next

            Dim dr As DataRow

            dr = TempTable.NewRow
            dr = TempTable.NewRow
            TempTable.Rows.Add(dr)

            dr = TempTable.NewRow
            dr("Type") = "Total"

            ' The totals sum VoucherValue, not the text Debit and Credit columns, so they stay
            ' numeric.
            dr("Debit") = TempTable.Compute("SUM(VoucherValue)", "VoucherTypeID IN(" & AccountsLib.VoucherType.DEBIT_VOUCHER & "," & AccountsLib.VoucherType.PAYMENT & "," & AccountsLib.VoucherType.TDS_DEBIT_VOUCHER & ")")
            dr("Credit") = TempTable.Compute("SUM(VoucherValue)", "VoucherTypeID IN(" & AccountsLib.VoucherType.CREDIT_VOUCHER & "," & AccountsLib.VoucherType.RECIEPT & "," & AccountsLib.VoucherType.TDS_CREDIT_VOUCHER & ")")

            TempTable.Rows.Add(dr)
            ' The helper columns are removed only after both totals are computed.
            TempTable.Columns.Remove("VoucherTypeID")
            TempTable.Columns.Remove("VoucherValue")
            TempTable.Columns.Remove("PayModeID")

            Result = TempTable
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Works like GetVouchers without the reference filter, plus an Account Name column looked up
    ''' in the caller's AccountTable; ReferenceKeyID is dropped after the lookup.
    ''' </summary>
    Function GetAllVouchers(ByVal AccountTable As DataTable, ByVal AccountAutoIDColumn As String, ByVal AccountNameColumn As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal VoucherTypeSort As Boolean, ByVal PayModeTypeSort As Boolean, ByVal VoucherTypeID As VoucherType, ByVal PayModeID As PayMode, Optional ByVal OrderBy As LedgerOrderBy = LedgerOrderBy.DATE_TIME) As DataTable

        Dim Result As New DataTable

        Try

            ' ReferenceKeyID is selected first so that each row's account name can be resolved in
            ' the loop.
            _MySQL = " SELECT   ReferenceKeyID,'' AS [Account Name],FORMAT(VoucherDateTime,'dd MMM yyyy') AS [Date], VoucherNumber AS [Number], '' AS [Type], VoucherValue ,'' AS [Payment Mode], '' AS Debit, '' AS Credit, '' AS [@], VoucherNarration  AS Narration,VoucherTypeID,PayModeID " & _
             " FROM ST_AccountsD " & _
             " WHERE VoucherDateTime BETWEEN '" & FormatText(FromDate, FormatType.DATE_STRING, 0) & "' AND '" & FormatText(ToDate, FormatType.DATE_STRING, 0) & " 23:59:59' " & _
             " AND YearID='" & _YearID & "' " & _
             " AND IsDeleted=0 " & _
             " varVoucherTypeSort varPayModeTypeSort varOrderBy"

            Select Case OrderBy
                Case LedgerOrderBy.DATE_TIME
                    _MySQL = _MySQL.Replace("varOrderBy", "ORDER BY VoucherDateTime")
                Case LedgerOrderBy.VOUCHER_TYPE
                    _MySQL = _MySQL.Replace("varOrderBy", "ORDER BY VoucherTypeID,VoucherDateTime")
            End Select

            If VoucherTypeSort = True Then
                Select Case VoucherTypeID
                    Case VoucherType.CREDIT_VOUCHER
                        _MySQL = _MySQL.Replace("varVoucherTypeSort", " AND VoucherTypeID=" & VoucherType.CREDIT_VOUCHER & "")
                    Case VoucherType.DEBIT_VOUCHER
                        _MySQL = _MySQL.Replace("varVoucherTypeSort", " AND VoucherTypeID=" & VoucherType.DEBIT_VOUCHER & "")
                    Case VoucherType.PAYMENT
                        _MySQL = _MySQL.Replace("varVoucherTypeSort", " AND VoucherTypeID=" & VoucherType.PAYMENT & "")
                    Case VoucherType.RECIEPT
                        _MySQL = _MySQL.Replace("varVoucherTypeSort", " AND VoucherTypeID=" & VoucherType.RECIEPT & "")
                    Case VoucherType.TDS_CREDIT_VOUCHER
                        _MySQL = _MySQL.Replace("varVoucherTypeSort", " AND VoucherTypeID=" & VoucherType.TDS_CREDIT_VOUCHER & "")
                    Case VoucherType.TDS_DEBIT_VOUCHER
                        _MySQL = _MySQL.Replace("varVoucherTypeSort", " AND VoucherTypeID=" & VoucherType.TDS_DEBIT_VOUCHER & "")
                End Select
            Else
                _MySQL = _MySQL.Replace("varVoucherTypeSort", Nothing)
            End If

            If PayModeTypeSort = True Then
                Select Case PayModeID
                    Case PayMode.CASH
                        _MySQL = _MySQL.Replace("varPayModeTypeSort", " AND PayModeID=" & PayMode.CASH & "")
                    Case PayMode.BANK
                        _MySQL = _MySQL.Replace("varPayModeTypeSort", " AND PayModeID=" & PayMode.BANK & "")
                    Case PayMode.CREDIT
                        _MySQL = _MySQL.Replace("varPayModeTypeSort", " AND PayModeID=" & PayMode.CREDIT & "")
                    Case PayMode.TRANSFER
                        _MySQL = _MySQL.Replace("varPayModeTypeSort", " AND PayModeID=" & PayMode.TRANSFER & "")
                End Select
            Else
                _MySQL = _MySQL.Replace("varPayModeTypeSort", Nothing)
            End If

            Dim DataTable As DataTable = DB.ExecuteQuery(_MySQL)

            ' As in GetVouchers, an empty result comes back with the helper and ReferenceKeyID
            ' columns still present.
            If DataTable.Rows.Count = 0 Then
                Return DataTable
            End If

            Dim TempTable As DataTable = DataTable.Clone
            'Add debit and credit if the voucher is credit otherwise add in debit column

            For Each row As DataRow In DataTable.Rows
                row("@") = "..."
                ' Accounts missing from AccountTable show as "[Unknown Account]".
                row("Account Name") = GetAccountName(row("ReferenceKeyID").ToString(), AccountTable, AccountAutoIDColumn, AccountNameColumn)
                row("Type") = GetVoucherTypeText(row("VoucherTypeID").ToString)
                row("Payment Mode") = GetPaymentModeText(row("PayModeID").ToString)
                If row("VoucherTypeID") = AccountsLib.VoucherType.CREDIT_VOUCHER Or row("VoucherTypeID") = AccountsLib.VoucherType.RECIEPT Or row("VoucherTypeID") = AccountsLib.VoucherType.TDS_CREDIT_VOUCHER Then
                    row("Credit") = row("VoucherValue")
                Else
                    row("Debit") = row("VoucherValue")
                End If
                TempTable.ImportRow(row)
            Next

            Dim dr As DataRow

            dr = TempTable.NewRow
            dr = TempTable.NewRow
            TempTable.Rows.Add(dr)

            dr = TempTable.NewRow
            dr("Type") = "Total"

            dr("Debit") = TempTable.Compute("SUM(VoucherValue)", "VoucherTypeID IN(" & AccountsLib.VoucherType.DEBIT_VOUCHER & "," & AccountsLib.VoucherType.PAYMENT & "," & AccountsLib.VoucherType.TDS_DEBIT_VOUCHER & ")")
            dr("Credit") = TempTable.Compute("SUM(VoucherValue)", "VoucherTypeID IN(" & AccountsLib.VoucherType.CREDIT_VOUCHER & "," & AccountsLib.VoucherType.RECIEPT & "," & AccountsLib.VoucherType.TDS_CREDIT_VOUCHER & ")")

            TempTable.Rows.Add(dr)
            TempTable.Columns.Remove("VoucherTypeID")
            TempTable.Columns.Remove("VoucherValue")
            TempTable.Columns.Remove("PayModeID")
            TempTable.Columns.Remove("ReferenceKeyID")

            Result = TempTable
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Result
    End Function



    ''' <summary>
    ''' Lists each account's balance for the year with its name from the caller's table. Positive
    ''' balances go under Credit; zero or negative ones go under Debit.
    ''' </summary>
    Function GetClosingBalanceStatement(ByVal AccountTable As DataTable, ByVal TillDateTime As Date, ByVal AccountType As AccountsLib.AccountType, ByVal AccountAutoIDColumn As String, ByVal AccountNameColumn As String, Optional ByVal SkipZeroBalance As Boolean = True) As DataTable

        'Get all closing balance upto today
        Dim TempTable As DataTable = Nothing
        Try
            ' The account-type and zero-balance filters in this query test the ClosingBalance
            ' stored on each master row.
            _MySQL = " SELECT ReferenceAutoID, '' AS [Account Name],0.0 AS Debit,0.0 AS Credit,ClosingBalance FROM ST_AccountsM WHERE IsDeleted=0 AND YearID='" & _YearID & "' varAccountType varSkipZeroBalance"

            ' CREDIT keeps stored balances above 0, DEBIT keeps those below 0, and ALL adds no
            ' condition.
            Select Case AccountType
                Case AccountsLib.AccountType.ALL
                    _MySQL = _MySQL.Replace("varAccountType", Nothing)
                Case AccountsLib.AccountType.CREDIT
                    _MySQL = _MySQL.Replace("varAccountType", " AND ClosingBalance>0")
                Case AccountsLib.AccountType.DEBIT
                    _MySQL = _MySQL.Replace("varAccountType", " AND ClosingBalance<0")
            End Select

            If SkipZeroBalance = True Then
                _MySQL = _MySQL.Replace("varSkipZeroBalance", " AND ClosingBalance<>0")

            Else
                _MySQL = _MySQL.Replace("varSkipZeroBalance", Nothing)
            End If
            Dim DataTable As DataTable = DB.ExecuteQuery(_MySQL)

            If DataTable.Rows.Count = 0 Then
                ' With no rows, the query table is returned as is, still holding ReferenceAutoID
                ' and ClosingBalance.
                Return DataTable
            End If

            TempTable = DataTable.Clone

            For Each row As DataRow In DataTable.Rows
                ' For any cut-off other than the construction-time value, time of day included,
                ' each balance is recomputed with GetClosingBalance up to the end of that day. The
                ' SQL filters above used the stored value, but the row shows the recomputed one.
                If TillDateTime <> _TodaysDate Then
                    row("ClosingBalance") = GetClosingBalance(row("ReferenceAutoID").ToString, TillDateTime)
                End If
                ' The zero test is repeated here because a recomputed balance can be 0 when the
                ' stored one was not.
                If row("ClosingBalance") = 0 And SkipZeroBalance = True Then
                    'Do not add  to table
                Else
                    ' The signed balance is copied as is, so a Debit entry shows as a negative
                    ' number.
                    If row("ClosingBalance") > 0 Then
                        row("Credit") = row("ClosingBalance")
                    Else
                        row("Debit") = row("ClosingBalance")
                    End If
                    row("Account Name") = GetAccountName(row("ReferenceAutoID").ToString(), AccountTable, AccountAutoIDColumn, AccountNameColumn)
                    TempTable.ImportRow(row)

                End If
            Next
            ' ReferenceAutoID and ClosingBalance are removed after every row has been classified
            ' and named.
            TempTable.Columns.Remove("ReferenceAutoID")
            TempTable.Columns.Remove("ClosingBalance")
            Return TempTable

        Catch ex As Exception
            ShowError(Err)
        End Try
        ' Reached only after an exception has been caught and shown.
        Return Nothing
    End Function
    ''' <summary>
    ''' Finds the account's display name in a caller-supplied table whose ID and name columns are
    ''' given by name.
    ''' </summary>
    Private Function GetAccountName(ByVal ReferenceKeyID As String, ByVal AccountTable As DataTable, ByVal AccountAutoIDColumn As String, ByVal AccountNameColumn As String) As String
        Dim Result As String = Nothing
        Try
            ' The filter reads "<AccountAutoIDColumn>='<id>'", and the first matching row supplies
            ' the name.
            Dim dr As DataRow() = AccountTable.Select(AccountAutoIDColumn & "='" & ReferenceKeyID & "'", "")
            If dr.Length <> 0 Then
                Result = dr(0).Item(AccountNameColumn)
            Else
                ' A missing account gives "[Unknown Account]"; after an error, ShowMessage reports
                ' it and Nothing is returned.
                Result = "[Unknown Account]"
            End If
        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, "AccountsLib.GetAccountName " & Err.Description, ApplicationInfo.ApplicationTitle & " " & ApplicationInfo.ApplicationVersion, True, False)
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Balance of one reference at the end of a given day. It is this year's stored OpeningBalance
    ''' plus credit-type minus debit-type undeleted vouchers dated before 23:59:59 on TillDateTime's
    ''' day. Unlike UpdateClosingBalance, it matches vouchers by ReferenceKeyID and writes nothing
    ''' back.
    ''' </summary>
    Function GetClosingBalance(ByVal AccountAutoID As String, ByVal TillDateTime As Date) As Double
        Dim ClosingBalance As Double = 0
        Try
            Dim dr As OleDb.OleDbDataReader
            Dim OpeningBalance As Double = 0
            Dim CreditBalance As Double = 0
            Dim DebitBalance As Double = 0
            _MySQL = "SELECT OpeningBalance FROM ST_AccountsM WHERE ReferenceAutoID='" & SqlText(AccountAutoID) & "' AND YearID='" & SqlText(_YearID) & "' AND IsDeleted=0"
            dr = DB.LoadDataReader(_MySQL)
            ' A reference with no master row for the year starts from 0.
            If dr.Read Then
                OpeningBalance = Val(dr("OpeningBalance").ToString)
            End If
            dr.Close()

            ' The day's "23:59:59" end is added after FormatText's date text, so every voucher
            ' dated earlier than that moment on the cut-off day is counted.
            _MySQL = "SELECT SUM(VoucherValue) AS CreditVoucherValue FROM ST_AccountsD WHERE ReferenceKeyID='" & SqlText(AccountAutoID) & "' AND VoucherTypeID IN(" & VoucherType.CREDIT_VOUCHER & "," & VoucherType.RECIEPT & "," & VoucherType.TDS_CREDIT_VOUCHER & ") AND VoucherDateTime<'" & FormatText(TillDateTime, FormatType.DATE_STRING, 0) & " 23:59:59' AND  YearID='" & _YearID & "' AND IsDeleted=0"
            dr = DB.LoadDataReader(_MySQL)
            If dr.Read Then
                CreditBalance = Val(dr("CreditVoucherValue").ToString)
            End If
            dr.Close()

            _MySQL = "SELECT SUM(VoucherValue) AS DebitVoucherValue FROM ST_AccountsD WHERE ReferenceKeyID='" & SqlText(AccountAutoID) & "' AND VoucherTypeID IN(" & VoucherType.DEBIT_VOUCHER & "," & VoucherType.PAYMENT & "," & VoucherType.TDS_DEBIT_VOUCHER & ") AND VoucherDateTime<'" & FormatText(TillDateTime, FormatType.DATE_STRING, 0) & " 23:59:59' AND YearID='" & _YearID & "' AND IsDeleted=0"
            dr = DB.LoadDataReader(_MySQL)
            If dr.Read Then
                DebitBalance = Val(dr("DebitVoucherValue").ToString)
            End If
            dr.Close()

            ' For example, an opening of 1000, credits of 300 and debits of 450 give 850.
            ClosingBalance = (CreditBalance - DebitBalance) + OpeningBalance
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return ClosingBalance
    End Function
    ''' <summary>
    ''' Reads this reference's AccountOpeningYearID for the year; Nothing is returned when no row is
    ''' read or an error is caught.
    ''' </summary>
    Private Function GetOpeningYearID() As String

        Dim Result As String = Nothing
        Try
            Dim dr As OleDb.OleDbDataReader

            _MySQL = "SELECT AccountOpeningYearID FROM ST_AccountsM WHERE ReferenceAutoID='" & SqlText(_ReferenceAutoID) & "' AND YearID='" & SqlText(_YearID) & "' AND IsDeleted=0"
            dr = DB.LoadDataReader(_MySQL)
            If dr.Read Then
                ' Val reads the stored text as a number, and that number is converted back to a
                ' string on assignment.
                Result = Val(dr("AccountOpeningYearID").ToString)
            End If
            dr.Close()

        Catch ex As Exception
            ShowMessage(MessageIconType.ErrorMessage, "AccountsLib.GetOpeningYearID " & Err.Description, ApplicationInfo.ApplicationTitle & " " & ApplicationInfo.ApplicationVersion, True, False)
        End Try
        Return Result
    End Function

End Class
