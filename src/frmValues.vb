''' <summary>
''' Choosing an entry in lstNazevRelace selects the same index in three other list boxes, which
''' keeps their rows aligned.
''' </summary>
Public Class frmValues
    ''' <summary>
    ''' Each target list needs at least as many items as lstNazevRelace, or setting the index
    ''' throws; an index of -1 clears all three.
    ''' </summary>
    Private Sub lstNazevRelace_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstNazevRelace.SelectedIndexChanged
        'Vybrání všech údajů + synchronizace vybraných ListBoxů.
        lstZkratkaRelace.SelectedIndex = lstNazevRelace.SelectedIndex
        lstZkratkaZdroje.SelectedIndex = lstNazevRelace.SelectedIndex
        lstCasVysilani.SelectedIndex = lstNazevRelace.SelectedIndex
    End Sub


    Private Sub frmValues_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
End Class
