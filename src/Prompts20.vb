''' <summary>
''' Caches the non-deleted ST_Prompts rows for one company and location and answers lookups by
''' prompt value and separator. LoadPrompts fills the cached table and its row count, and GetTag
''' triggers that load on first use. GetPromptTable reads the cache as it stands. PopulateCombo and
''' AddToPrompt work outside the cache: one builds its own SELECT for a combo box, and the other
''' saves a new MyPrompts record under the current user's organization and location.
''' </summary>
Public Class Prompts20
    Private _PromptTable As DataTable, _PromptCount As Integer
    ''' <summary>
    ''' Set only after a load succeeds, so a failed load is tried again on the next GetTag call.
    ''' </summary>
    Private IsLoaded As Boolean = False
    Private _CompanyID As String = "0", _LocationID As String = "0"

    Sub New(ByVal CompanyID As String, ByVal LocationID As String)
        _CompanyID = CompanyID
        _LocationID = LocationID
    End Sub

    Sub LoadPrompts()
        Try
            Dim dtC As DataTable = DB("SELECT * FROM ST_Prompts WHERE (IsDeleted=0) AND (CompanyID='" & Replace(_CompanyID, "'", "''") & "') AND (LocationID='" & Replace(_LocationID, "'", "''") & "')")
            Dim dtD As DataTable = DB("SELECT * FROM ST_Prompts WHERE (IsDeleted=0) AND (CompanyID='0') AND (LocationID='0')")
            ' Company rows replace the defaults (CompanyID and LocationID '0') only when both sets
            ' have the same row count. For example, 5 company rows against 6 default rows keeps
            ' the defaults.
            If dtC.Rows.Count <> dtD.Rows.Count Then
                _PromptTable = dtD
            Else
                _PromptTable = dtC
            End If

            _PromptCount = _PromptTable.Rows.Count
            IsLoaded = True
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub


    ReadOnly Property [GetTag](ByVal PromptValue As Long, ByVal PromptSeparator As Long) As String
        Get
            Dim drRows() As DataRow
            GetTag = Nothing
            If Not IsLoaded Then
                LoadPrompts()
            End If
            If _PromptCount <= 0 Then Exit Property

            ' PromptValue 3 with separator 1 filters on "PromptValue=3 AND PromptSeparator=1". If
            ' several rows match, only the first one's tag is used.
            drRows = _PromptTable.Select("PromptValue=" & PromptValue & " AND PromptSeparator=" & PromptSeparator & "")
            If drRows.Length > 0 Then
                GetTag = drRows(0)("PromptTag")
            End If
        End Get
    End Property

    Function GetPromptTable(ByVal PromptSeparator As Long, Optional ByVal Condition As String = Nothing, Optional ByVal SortBy As String = "PromptPriority", Optional ByVal SkipIgnoredRows As Boolean = False) As DataTable
        ' Separator 4, Condition "PromptValue>2" and SkipIgnoredRows True build "PromptSeparator=4
        ' AND PromptValue>2 AND IsIgnored=0".
        Dim sConditionQuery As String = "PromptSeparator=" & PromptSeparator & ""
        If Condition <> Nothing Then
            sConditionQuery = "PromptSeparator=" & PromptSeparator & " AND " & Condition
        End If
        If SkipIgnoredRows Then
            sConditionQuery &= " AND IsIgnored=0"
        End If

        ' Reads the cached table without loading it, so LoadPrompts or GetTag must have run first.
        Return DB.FilterDataTable(_PromptTable, sConditionQuery, SortBy)
    End Function

    Sub PopulateCombo(ByRef Combo As ComboBox, ByVal PromptSeparator As Long, Optional ByVal SelectText As String = Nothing, Optional ByVal SkipIgnoredRows As Boolean = False, Optional ByVal SortByPromptPriority As Boolean = False)
        Dim sQuery As String = Nothing, sOrderBy As String = "ORDER BY PromptTag"
        If SortByPromptPriority Then sOrderBy = "ORDER BY PromptPriority"

        If SkipIgnoredRows Then
            ' Reads ST_Prompts directly instead of the cache. It filters only by separator,
            ' deletion and optionally IsIgnored, not by company or location, and sorts by
            ' PromptTag unless SortByPromptPriority is set.
            sQuery = "SELECT PromptTag,PromptValue FROM ST_Prompts WHERE PromptSeparator=" & PromptSeparator.ToString & _
                " AND (IsDeleted=0) AND IsIgnored=0 " & sOrderBy
        Else
            sQuery = "SELECT PromptTag,PromptValue FROM ST_Prompts WHERE PromptSeparator=" & PromptSeparator.ToString & _
                " AND (IsDeleted=0) " & sOrderBy
        End If

        DB.PopulateCombo(Combo, "ST_Prompts", "PromptTag", "PromptValue", Nothing, sQuery)
    End Sub

    Sub AddToPrompt(ByVal PromptTag As String, ByVal PromptSeparator As Integer)
        Try
            Dim NewPrompt As New MyPrompts()
            NewPrompt.ApplicationAutoID = ApplicationInfo.ApplicationAutoID
            NewPrompt.PromptTag = PromptTag
            NewPrompt.PromptSeparator = PromptSeparator
            NewPrompt.CompanyID = CurrentUser.OrganizationID
            NewPrompt.LocationID = CurrentUser.LocationID
            ' The cache is not refreshed here. IsLoaded stays True, so GetTag won't see the new
            ' prompt until LoadPrompts runs again.
            NewPrompt.Update(Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
End Class
