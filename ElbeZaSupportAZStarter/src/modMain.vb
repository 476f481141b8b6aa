''' <summary>
''' Runs the program only when no other instance holds the single-instance name, and enters the
''' message loop, with no main form, only if the registrar starts.
''' </summary>
Module modMain

    ''' <summary>
    ''' The main entry point for the application.
    ''' </summary>
    <STAThread()> _
    Public Sub main()
        If Utility.isFirstInstance("valdalor_SupportAZ_single_instance") Then
            System.Windows.Forms.Application.EnableVisualStyles()
            System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(False)
            If Registrar.Instance.Start() Then
                System.Windows.Forms.Application.Run()
            End If
        End If
    End Sub
End Module
