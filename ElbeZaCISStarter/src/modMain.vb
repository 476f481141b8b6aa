Module modMain

    ''' <summary>
    ''' The main entry point of CIS: one instance at a time, the plugins of the plugin list, then
    ''' the message loop until the Application plugin stops.
    ''' </summary>
    <STAThread()> _
    Public Sub main()
        If Utility.isFirstInstance("valdalor_CIS_single_instance") Then
            System.Windows.Forms.Application.EnableVisualStyles()
            System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(False)
            If Registrar.Instance.Start() Then
                System.Windows.Forms.Application.Run()
            End If
        End If
    End Sub

End Module
