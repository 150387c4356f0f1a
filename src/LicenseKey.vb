' Windows form whose load handler fills the application combo box through DB.PopulateCombo, and
' whose ApplySkin routine styles the form, its main panel and the key text box with a Skin20
' object.
Imports System.Drawing.Drawing2D
Imports DLLObjects

Public Class LicenseKey

#Region "Variable Declarations"


#End Region

#Region "Events"

#End Region

#Region "Methods"
    Private Sub LicenseKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Any exception raised here is caught and discarded, so the form still opens.
            DB.PopulateCombo(cmbApplication, "ST_UP_Application", "ApplicationTitle", "ApplicationID", Nothing, Nothing)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ApplySkin()
        Try
            Dim objSkin As New Skin20
            objSkin.SkinForm(Me)
            objSkin.SkinPanel(pnlMain, Nothing)
            ' Set after the form and panel are skinned, so the key box ends up with the skin's
            ' narration color.
            txtKey.BackColor = objSkin.NarrationColor
        Catch ex As Exception
        End Try
    End Sub


    Private Sub cmdGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
