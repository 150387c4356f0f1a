''' <summary>
''' Gives the next number of a serial series kept in ST_SerialNos (one SerialNos row per
''' application, company, location and SerialNoID). Each call advances the series and saves it; a
''' series with no row starts at 1.
''' </summary>
Public Class SerialNos20
    Public Enum SerialNumberType
        GET_NEXT_NO_VALUE
        GET_NEXT_NO_STRING
    End Enum

    Private _ApplicationAutoID, _CompanyID, _LocationID As String

    Public Sub New(ByVal ApplicationAutoID As String, ByVal CompanyID As String, ByVal LocationID As String)
        _ApplicationAutoID = ApplicationAutoID
        _CompanyID = CompanyID
        _LocationID = LocationID
    End Sub

    Default Public ReadOnly Property Item(ByVal SerialNoID As Integer, ByVal NumberType As SerialNumberType) As Object
        Get
            Dim Found As DataTable = DB.LoadParameterTable("SELECT TOP 1 SerialNoAutoID FROM ST_SerialNos WHERE ApplicationAutoID=? AND SerialNoID=? AND CompanyID=? AND LocationID=? AND IsDeleted=0", _ApplicationAutoID, SerialNoID, _CompanyID, _LocationID)
            Dim Series As New SerialNos(If(Found.Rows.Count = 0, Nothing, Found.Rows(0)("SerialNoAutoID").ToString))
            If Series.SerialNoAutoID = Nothing Then
                Series.ApplicationAutoID = _ApplicationAutoID
                Series.SerialNoID = SerialNoID
                Series.CompanyID = _CompanyID
                Series.LocationID = _LocationID
            End If
            Series.SerialNoValue += 1
            Series.Update(Nothing)
            If NumberType = SerialNumberType.GET_NEXT_NO_VALUE Then Return Series.SerialNoValue
            Return Series.SerialNoPrefix & Format(Series.SerialNoValue, Series.SerialNumberFormat) & Series.SerialNoPostFix
        End Get
    End Property
End Class
