''' <summary>
''' Reads and writes memberships in ST_Membership through DLLObjects.DB by building SQL text, and
''' keeps one MembershipDetails value as shared working state that the loaders fill and
''' UpdateMembershipStatus reads. An optional reference key given at construction limits both
''' GetMemberships and the automatic expiry pass, which every constructor call runs before any other
''' method. Loading goes through SetValues for a found row or ResetValues for none, so a miss shows
''' up as a Nothing MembershipAutoID. Status changes made by this class only move away from OPEN and
''' never out of EXPIRED, and rows are flagged through IsDeleted rather than removed.
''' </summary>
Public Class Membership
    ''' <summary>
    ''' Fixed at construction; Nothing or an empty string both count as no reference, because VB
    ''' string comparison with Nothing treats it as "".
    ''' </summary>
    Private _ReferenceAutoID As String
    ''' <summary>
    ''' Scratch SQL text that each method overwrites, so it holds nothing meaningful between calls.
    ''' </summary>
    Private _MySQL As String = Nothing
    ''' <summary>
    ''' Filled by SetValues or ResetValues and returned as a copy by GetMembershipDetails;
    ''' UpdateMembershipStatus reads it straight after a reload.
    ''' </summary>
    Private _MembershipDetails As MembershipDetails
    Public ReadOnly Property ReferenceAutoID() As String
        Get
            Return _ReferenceAutoID
        End Get
    End Property

    ''' <summary>
    ''' Stored as numbers, with OPEN 0, IN_USE 1 and EXPIRED 2; the SQL below writes and compares
    ''' these numbers.
    ''' </summary>
    Enum MemberShipStatus
        OPEN
        IN_USE
        EXPIRED
    End Enum

    ''' <summary>
    ''' Mirrors one ST_Membership row column for column; as a structure, it is copied on each
    ''' return.
    ''' </summary>
    Public Structure MembershipDetails
        Public MembershipAutoID As String
        Public SerialNumber As Integer
        Public ReferenceAutoID As String
        Public PackageAutoID As String
        Public StartDateTime As Date
        Public ExpiryDateTime As Date
        Public UnitPrice As Double
        Public VATAmount As Double
        Public ServiceTaxAmount As Double
        Public ServiceChargeAmount As Double
        Public VATPercentValue As Double
        Public ServiceTaxPercentValue As Double
        Public ServiceChargePercentValue As Double
        Public MembershipAmount As Double
        Public ContactManagerAutoID As String
        Public MembershipStatusID As MemberShipStatus
        Public IsDeleted As Boolean
    End Structure


    ''' <summary>
    ''' Every new instance first runs the expiry pass, for its own reference or, with none given,
    ''' for all memberships.
    ''' </summary>
    Public Sub New(Optional ByVal ReferenceAutoID As String = Nothing)
        _ReferenceAutoID = ReferenceAutoID
        AutoExpireMembership()
    End Sub

    ''' <summary>
    ''' Text columns get apostrophes turned into ´, and numeric columns go through Val, so a
    ''' non-numeric value becomes 0. Dates and IsDeleted are assigned directly, so a DBNull there
    ''' throws; the error is shown and the fields after it keep their earlier values.
    ''' </summary>
    Private Sub SetValues(ByVal drDataRow As DataRow)

        Try
            With drDataRow

                _MembershipDetails.MembershipAutoID = .Item("MembershipAutoID").ToString.Replace("'", "´")
                _MembershipDetails.SerialNumber = Val(.Item("SerialNumber"))
                _MembershipDetails.ReferenceAutoID = .Item("ReferenceAutoID").ToString.Replace("'", "´")
                _MembershipDetails.PackageAutoID = .Item("PackageAutoID").ToString.Replace("'", "´")
                _MembershipDetails.StartDateTime = .Item("StartDateTime")
                _MembershipDetails.ExpiryDateTime = .Item("ExpiryDateTime")
                _MembershipDetails.UnitPrice = Val(.Item("UnitPrice"))
                _MembershipDetails.VATAmount = Val(.Item("VATAmount"))
                _MembershipDetails.ServiceTaxAmount = Val(.Item("ServiceTaxAmount"))
                _MembershipDetails.ServiceChargeAmount = Val(.Item("ServiceChargeAmount"))
                _MembershipDetails.VATPercentValue = Val(.Item("VATPercentValue"))
                _MembershipDetails.ServiceTaxPercentValue = Val(.Item("ServiceTaxPercentValue"))
                _MembershipDetails.ServiceChargePercentValue = Val(.Item("ServiceChargePercentValue"))
                _MembershipDetails.MembershipAmount = Val(.Item("MembershipAmount"))
                _MembershipDetails.ContactManagerAutoID = .Item("ContactManagerAutoID").ToString.Replace("'", "´")
                _MembershipDetails.MembershipStatusID = Val(.Item("MembershipStatusID"))
                _MembershipDetails.IsDeleted = .Item("IsDeleted")
            End With

        Catch ex As Exception
            ShowError(Err())
        End Try
    End Sub

    ''' <summary>
    ''' A blank membership: strings Nothing, amounts 0, status OPEN, and both dates set to the
    ''' database's current time from DB.GetDateTime.
    ''' </summary>
    Private Sub ResetValues()

        Try
            Dim CurrentDate As Date = DLLObjects.DB.GetDateTime

            _MembershipDetails.MembershipAutoID = Nothing
            _MembershipDetails.SerialNumber = Nothing
            _MembershipDetails.ReferenceAutoID = Nothing
            _MembershipDetails.PackageAutoID = Nothing
            _MembershipDetails.StartDateTime = CurrentDate
            _MembershipDetails.ExpiryDateTime = CurrentDate
            _MembershipDetails.UnitPrice = 0.0
            _MembershipDetails.VATAmount = 0.0
            _MembershipDetails.ServiceTaxAmount = 0.0
            _MembershipDetails.ServiceChargeAmount = 0.0
            _MembershipDetails.VATPercentValue = 0.0
            _MembershipDetails.ServiceTaxPercentValue = 0.0
            _MembershipDetails.ServiceChargePercentValue = 0.0
            _MembershipDetails.MembershipAmount = 0.0
            _MembershipDetails.ContactManagerAutoID = Nothing
            _MembershipDetails.MembershipStatusID = MemberShipStatus.OPEN
            _MembershipDetails.IsDeleted = Nothing
        Catch ex As Exception
            ShowError(Err())
        End Try
    End Sub

    ''' <summary>
    ''' The new MembershipAutoID created here is handed back to the caller. SerialNumber is not
    ''' inserted.
    ''' </summary>
    Public Sub AddMembership(ByRef MembershipDetails As MembershipDetails)

        Try
            If MembershipDetails.MembershipAutoID <> Nothing Then MembershipDetails.MembershipAutoID = MembershipDetails.MembershipAutoID.ToString.Replace("'", "´")
            ' Apostrophes become ´ so they cannot end the quoted SQL literals; since the argument
            ' is ByRef, the caller sees the changed strings. Empty strings are skipped like
            ' Nothing.
            If MembershipDetails.ReferenceAutoID <> Nothing Then MembershipDetails.ReferenceAutoID = MembershipDetails.ReferenceAutoID.ToString.Replace("'", "´")
            If MembershipDetails.PackageAutoID <> Nothing Then MembershipDetails.PackageAutoID = MembershipDetails.PackageAutoID.ToString.Replace("'", "´")
            If MembershipDetails.ContactManagerAutoID <> Nothing Then MembershipDetails.ContactManagerAutoID = MembershipDetails.ContactManagerAutoID.ToString.Replace("'", "´")

            ' Any key the caller passed in is replaced by a fresh GUID.
            MembershipDetails.MembershipAutoID = Guid.NewGuid.ToString

            ' Dates use the invariant dd-MMM-yyyy HH:mm:ss form, so month names stay English on
            ' any machine culture. Doubles use invariant formatting, so 12.5 is written as 12.5
            ' and never as 12,5, which would add an extra value to the list. The status goes in as
            ' its number and IsDeleted as 1 or 0.
            _MySQL = "INSERT INTO [ST_Membership](MembershipAutoID,ReferenceAutoID,PackageAutoID,StartDateTime,ExpiryDateTime,UnitPrice,VATAmount,ServiceTaxAmount,ServiceChargeAmount,VATPercentValue,ServiceTaxPercentValue,ServiceChargePercentValue,MembershipAmount,ContactManagerAutoID,MembershipStatusID,IsDeleted) VALUES(" _
                & "'" & MembershipDetails.MembershipAutoID & "'," _
                & "'" & MembershipDetails.ReferenceAutoID & "'," _
                & "'" & MembershipDetails.PackageAutoID & "'," _
                & "'" & MembershipDetails.StartDateTime.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'," _
                & "'" & MembershipDetails.ExpiryDateTime.ToString("dd-MMM-yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'," _
                & "" & MembershipDetails.UnitPrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                & "" & MembershipDetails.VATAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                & "" & MembershipDetails.ServiceTaxAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                & "" & MembershipDetails.ServiceChargeAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                & "" & MembershipDetails.VATPercentValue.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                & "" & MembershipDetails.ServiceTaxPercentValue.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                & "" & MembershipDetails.ServiceChargePercentValue.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                & "" & MembershipDetails.MembershipAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                & "'" & MembershipDetails.ContactManagerAutoID & "'," _
                & "" & MembershipDetails.MembershipStatusID & "," _
                & "" & IIf(MembershipDetails.IsDeleted, "1", "0") & ")"

            DLLObjects.DB.Execute(_MySQL)
        Catch ex As Exception
            ShowError(Err())
        End Try
    End Sub

    Public Sub RemoveMembership(ByVal MembershipAutoID As String)
        ' The row stays and only IsDeleted is set, so the queries here, which all filter on
        ' IsDeleted=0, stop returning it. Quotes in the key are doubled. With no Try block, any
        ' exception from Execute reaches the caller.
        Dim sSQL As String = "UPDATE ST_Membership SET IsDeleted=1 WHERE MembershipAutoID = '" & Replace(MembershipAutoID, "'", "''") & "'"
        DLLObjects.DB.Execute(sSQL)
    End Sub

    ''' <summary>
    ''' Without a reference key, it returns every column of all non-deleted memberships, ordered by
    ''' expiry and then package title. With a key, it joins ST_Packages, rounds amounts to 2 places
    ''' and adds ExpireDays, the day count from now to expiry (negative once past), for that
    ''' reference only.
    ''' </summary>
    Public Function GetMemberships(Optional ByVal MembershipStatus As MemberShipStatus = MemberShipStatus.OPEN) As DataTable
        GetMemberships = New DataTable
        Try
            If _ReferenceAutoID = Nothing Then
                _MySQL = " SELECT * FROM ST_Membership WHERE IsDeleted=0 varMembershipStatus ORDER BY ExpiryDateTime,(SELECT ST_Packages.PackageTitle FROM ST_Packages WHERE ST_Packages.PackageAutoID = ST_Membership.PackageAutoID)"
            Else
                _MySQL = " SELECT ST_Membership.PackageAutoID,ST_Membership.SerialNumber, ST_Packages.PackageTitle, ST_Membership.StartDateTime, ST_Membership.ExpiryDateTime, " & _
                    " ST_Packages.PointsEarned AS Points, ST_Membership.MembershipAutoID, Round(ST_Membership.UnitPrice,2) AS Cost,  " & _
                    " Round(ST_Membership.VATAmount,2) AS VATAmount, Round(ST_Membership.ServiceTaxAmount,2) AS ServiceTaxAmount, " & _
                    " Round(ST_Membership.ServiceChargeAmount,2) AS ServiceChargeAmount, " & _
                    " Round(ST_Membership.MembershipAmount,2) AS MembershipAmount,MembershipStatusID,DateDiff(d,Getdate(),ST_Membership.ExpiryDateTime) AS ExpireDays " & _
                    " FROM ST_Membership INNER JOIN ST_Packages ON ST_Membership.PackageAutoID = ST_Packages.PackageAutoID " & _
                    " WHERE ST_Membership.ReferenceAutoID = '" & Replace(_ReferenceAutoID, "'", "''") & "' AND ST_Membership.IsDeleted=0 varMembershipStatus ORDER BY ST_Membership.ExpiryDateTime,ST_Packages.PackageTitle"
            End If

            ' varMembershipStatus is a placeholder in both queries. OPEN, the default, removes it,
            ' so every status is listed; any other value adds a filter, so EXPIRED gives AND
            ' MembershipStatusID=2.
            If MembershipStatus = MemberShipStatus.OPEN Then
                _MySQL = _MySQL.Replace("varMembershipStatus", "")
            Else
                _MySQL = _MySQL.Replace("varMembershipStatus", " AND MembershipStatusID=" & MembershipStatus & "")
            End If

            GetMemberships = DLLObjects.DB(_MySQL)
        Catch ex As Exception
            ShowError(Err())
        End Try
    End Function

    ''' <summary>
    ''' Loads one non-deleted membership by key. With no match, the working copy is reset, so the
    ''' returned MembershipAutoID is Nothing; Exit Try then falls through to the Return. If the
    ''' query throws, the previously loaded values are returned.
    ''' </summary>
    Public Function GetMembershipDetails(ByVal MembershipAutoID As String) As MembershipDetails
        Try
            _MySQL = "SELECT * FROM ST_Membership WHERE MembershipAutoID='" & Replace(MembershipAutoID, "'", "''") & "' AND IsDeleted=0"
            Dim _Tbl As DataTable = DLLObjects.DB.ExecuteQuery(_MySQL)
            If _Tbl.Rows.Count = 0 Then
                Call ResetValues()
                Exit Try
            End If
            Call SetValues(_Tbl.Rows(0))
        Catch ex As Exception
            ShowError(Err())
        End Try
        Return _MembershipDetails
    End Function

    ''' <summary>
    ''' Fills from a row the caller already holds, without querying; Nothing gives the ResetValues
    ''' blanks.
    ''' </summary>
    Public Function GetMembershipDetails(ByVal MyDataRow As DataRow) As MembershipDetails
        If MyDataRow Is Nothing Then
            ResetValues()
        Else
            SetValues(MyDataRow)
        End If
        Return _MembershipDetails
    End Function

    ''' <summary>
    ''' Returns True only when the row exists and the new status differs from the stored one, is not
    ''' OPEN, and the stored one is not EXPIRED. So OPEN to IN_USE, OPEN to EXPIRED and IN_USE to
    ''' EXPIRED are written, while IN_USE to OPEN returns False with no write.
    ''' </summary>
    Public Function UpdateMembershipStatus(ByVal MembershipAutoID As String, ByVal MembershipStatusID As MemberShipStatus) As Boolean
        Try
            ' The checks below read the shared _MembershipDetails that this reload fills, not a
            ' return value.
            Call GetMembershipDetails(MembershipAutoID)

            If _MembershipDetails.MembershipAutoID = Nothing Then Return False
            If MembershipStatusID = _MembershipDetails.MembershipStatusID Then Return False
            If MembershipStatusID = MemberShipStatus.OPEN Then Return False
            If _MembershipDetails.MembershipStatusID = MemberShipStatus.EXPIRED Then Return False
            _MembershipDetails.MembershipStatusID = MembershipStatusID
            _MySQL = "UPDATE ST_Membership SET MembershipStatusID=" & _MembershipDetails.MembershipStatusID & " WHERE MembershipAutoID='" & Replace(MembershipAutoID, "'", "''") & "'"
            DLLObjects.DB.Execute(_MySQL)
        Catch ex As Exception
            ShowError(Err())
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Marks as EXPIRED every non-deleted OPEN or IN_USE membership whose expiry lies more than one
    ''' day before the database's current time: an expiry 25 hours ago qualifies, one 23 hours ago
    ''' does not. It selects the keys first, then runs one UPDATE with an IN list.
    ''' </summary>
    Public Sub AutoExpireMembership()
        Try
            _MySQL = "SELECT MembershipAutoID FROM ST_Membership WHERE IsDeleted=0 " & _
                " AND ExpiryDateTime < DateAdd(d,-1,Getdate()) AND MembershipStatusID IN (" & MemberShipStatus.IN_USE & "," & MemberShipStatus.OPEN & ") "

            If _ReferenceAutoID <> Nothing Then
                _MySQL &= " AND ReferenceAutoID='" & Replace(_ReferenceAutoID, "'", "''") & "'"
            End If

            Dim _Tbl As DataTable = DLLObjects.DB.ExecuteQuery(_MySQL)
            If _Tbl.Rows.Count = 0 Then Exit Try

            Dim MySB As New System.Text.StringBuilder
            Dim MyStr As String = Nothing
            For Each _Row As DataRow In _Tbl.Rows
                ' Each key is prefixed with a comma, and Remove(0, 1) drops the first one, so keys
                ' a and b give 'a','b'.
                MyStr = ",'" & _Row("MembershipAutoID").ToString & "'"
                MySB.Append(MyStr)
            Next
            MyStr = MySB.ToString.Remove(0, 1)

            _MySQL = "UPDATE ST_Membership SET MembershipStatusID=" & MemberShipStatus.EXPIRED & " WHERE MembershipAutoID IN (" & MyStr & ")"
            DLLObjects.DB.Execute(_MySQL)
        Catch ex As Exception
            ShowError(Err())
        End Try
    End Sub
End Class
