Module modBindView

    ''' <summary>
    ''' Binds a filtered view of the case: Mono's BindingSource clears a DataView's RowFilter when it
    ''' takes the view (it hands on its own empty Filter), so the view's filter is given to the
    ''' BindingSource as well.
    ''' </summary>
    Friend Sub BindView(ByVal Binder As BindingSource, ByVal View As System.Data.DataView)
        Dim Filter As String = View.RowFilter
        Binder.DataSource = View
        Binder.Filter = Filter
    End Sub

End Module
