Module modMain

    ''' <summary>
    ''' The main entry point of the HUD program: one instance, the plugins of its plugin list, then
    ''' the message loop until the Application plugin ends it.
    ''' </summary>
    <STAThread()> _
    Public Sub main()

        If Utility.isFirstInstance("valdalor_HUD_single_instance") Then

            System.Windows.Forms.Application.EnableVisualStyles()
            System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(False)

            Dim reg As Registrar = Registrar.Instance
            If reg.Start() Then
                System.Windows.Forms.Application.Run()
            End If

        End If

    End Sub
End Module
