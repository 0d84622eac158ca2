' Does the host program's part: creates the driver by its ProgId and calls its SetupDialog.
Module Host

    Sub Main()
        Dim driver As Object = CreateObject("ASCOM.MHPCompact.Focuser")
        driver.SetupDialog()
    End Sub

End Module
