Module modMain

    ''' <summary>
    ''' The main entry point for the application.
    ''' </summary>
    <STAThread()> _
    Public Sub main()


        If Utility.isFirstInstance("valdalor_SupportNY_single_instance") Then

            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)

            ' Check registration
            Dim reg As Registrar = Registrar.Instance
            If reg.Start() Then
                ' Runs the message loop with no main form, so the process stays alive until
                ' Application.Exit is called.
                Application.Run()
            End If

        End If

    End Sub
End Module
