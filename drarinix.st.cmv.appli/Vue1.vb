' Form view that forwards its two buttons to the inherited exécute, under the keys "attendre" and
' "quitter". Before a wait request, freeze disables both buttons and shows a wait cursor. affiche
' undoes this by restoring the arrow cursor and re-enabling both buttons before the base display
' runs.
Partial Public Class Vue1

    Inherits drarinix.st.cmv.appli.BaseVueAppli

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Overrides Sub affiche()
        ' valeurs par défaut
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal

        Me.ButtonQuitter.Enabled = True
        Me.ButtonAttente.Enabled = True

        ' affichage
        MyBase.affiche()
    End Sub

    Private Sub ButtonAttente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAttente.Click
        ' Freezing first keeps both buttons disabled while exécute runs; only the wait button does
        ' this.
        Me.freeze()
        Me.exécute("attendre")
    End Sub

    Private Sub ButtonQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonQuitter.Click
        Me.exécute("quitter")
    End Sub

    Private Sub freeze()
        Me.ButtonQuitter.Enabled = False
        Me.ButtonAttente.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
    End Sub

End Class
