''' <summary>
''' The program's start: the splash checks the licence and opens the database, the user logs in
''' (from LOGIN.CONFIG when it holds a user and password), the main window runs, and on exit the
''' login session's logout time is saved and the database closed.
''' </summary>
Module Start
    Sub Main()
        Application.EnableVisualStyles()
        Dim MySplash As New Splash(True)
        MySplash.TableName = "ST_Membership"
        MySplash.DemoCount = 100
        MySplash.ShowDialog()
        If DLLObjects.CloseApplication Then Exit Sub

        If Not (MyLoginConfig.IsConfigured AndAlso Login.LogIn(MyLoginConfig.UserName, MyLoginConfig.Password)) Then
            If New Login().ShowDialog() <> DialogResult.OK Then Exit Sub
        End If
        Application.Run(New MainWindow())

        CurrentUser.LoginInfo.LogoutDateTime = DB.GetDateTime(0)
        CurrentUser.LoginInfo.IsLoggedOut = True
        CurrentUser.LoginInfo.Update()
        DB.Close()
    End Sub
End Module
