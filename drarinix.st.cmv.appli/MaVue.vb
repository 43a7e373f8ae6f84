Partial Public Class MaVue

    Public Sub New()
        MyBase.New()

        'REMARQUE : L'appel de procédure est requis par le Concepteur Windows Form
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Overrides Sub affiche()
        ' Paramétrage des propriétés graphiques de la fenêtre
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' StartPosition only takes effect when the form is first shown.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Enabled = True

        MyBase.affiche()
    End Sub

    ' En cliquant le bouton "Quitter", on envoie le signal correspondant pour terminer le programme.
    Private Sub ButtonQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonQuitter.Click
        ' Disabled first so the window ignores further clicks while "quitter" is handled.
        Me.Enabled = False
        Me.exécute("quitter")
    End Sub

End Class
