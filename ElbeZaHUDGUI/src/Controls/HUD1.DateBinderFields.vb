' Declares the fields HUD1 uses for date binding: two business objects from ElbeZa.HUD.BO and
' Windows Forms Binding objects, mostly paired as To and From check binders for each numbered
' field. Because all are declared WithEvents, any method of this partial class can handle their
' events with a Handles clause.
Imports ElbeZa.HUD.BO
Namespace Controls

    Partial Public Class HUD1
        Inherits System.Windows.Forms.UserControl
        Implements IHudRefControl

#Region " Data Members "

#End Region

#Region " Properties "

        ''' <summary>
        ''' Assigning a new object to a WithEvents field detaches Handles-bound handlers from the
        ''' old object and attaches them to the new one, while Nothing leaves none attached.
        ''' </summary>
        Private WithEvents grp1400BO_ As grp1400
        Private WithEvents grpGFEBO_ As grpGFE

        Private WithEvents dt106ToCheckBinder, dt106FromCheckBinder As System.Windows.Forms.Binding
        Private WithEvents dt107ToCheckBinder, dt107FromCheckBinder As System.Windows.Forms.Binding
        Private WithEvents dt108ToCheckBinder, dt108FromCheckBinder As System.Windows.Forms.Binding
        Private WithEvents dt210ToCheckBinder, dt210FromCheckBinder As System.Windows.Forms.Binding
        Private WithEvents dt211ToCheckBinder, dt211FromCheckBinder As System.Windows.Forms.Binding
        Private WithEvents dt212ToCheckBinder, dt212FromCheckBinder As System.Windows.Forms.Binding
        Private WithEvents dt406ToCheckBinder, dt406FromCheckBinder As System.Windows.Forms.Binding
        Private WithEvents dt407ToCheckBinder, dt407FromCheckBinder As System.Windows.Forms.Binding
        Private WithEvents dt408ToCheckBinder, dt408FromCheckBinder As System.Windows.Forms.Binding
        Private WithEvents dt510ToCheckBinder, dt510FromCheckBinder As System.Windows.Forms.Binding
        Private WithEvents dt511ToCheckBinder, dt511FromCheckBinder As System.Windows.Forms.Binding
        Private WithEvents dt512ToCheckBinder, dt512FromCheckBinder As System.Windows.Forms.Binding
        ''' <summary>
        ''' This pair is not a To/From pair: it holds a settle-date binder and a fund-date binder.
        ''' </summary>
        Private WithEvents dtSettleDtCheckBinder, dtFundDtCheckBinder As System.Windows.Forms.Binding
        Private WithEvents dt901ToCheckBinder, dt901FromCheckBinder As System.Windows.Forms.Binding

#End Region


    End Class

End Namespace
