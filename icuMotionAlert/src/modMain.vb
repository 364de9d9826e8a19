Imports jalmeTro

''' <summary>The program's start: the splash screen and the licence check, then the main window.</summary>
Module modMain

    Public Sub Main()
        Application.EnableVisualStyles()
        Dim splash As New frmSplashScreen
        splash.Show()
        splash.UpdateLabelText1("Checking the registration...")
        Application.DoEvents()  'paints the splash before the check holds this thread
        Dim oReg As New clsRegister("icuMotionAlert", "REGISTRATION_KEY", "DorbeNix", "http://www.motionalert.example", 15)
        oReg.ProductVersion = My.Application.Info.Version.ToString
        oReg.Start()
        splash.UpdateLabelText1("Starting...")
        splash.Close()
        If Not oReg.IsOkToUse Then
            If Not String.IsNullOrEmpty(oReg.ErrorDesc) Then MessageBox.Show(oReg.ErrorDesc, My.Application.Info.Title)
            Exit Sub
        End If
        Application.Run(New frmMain)
    End Sub

End Module
