Partial Public Class frmTicTacToe
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents cntxtMnuTicTacToe As System.Windows.Forms.ContextMenu
    Friend WithEvents MnuItmNewGame As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuItmExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuItmAbout As System.Windows.Forms.MenuItem
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTicTacToe))
        Me.cntxtMnuTicTacToe = New System.Windows.Forms.ContextMenu
        Me.MnuItmNewGame = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MnuItmAbout = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MnuItmExit = New System.Windows.Forms.MenuItem
        '
        'cntxtMnuTicTacToe
        '
        Me.cntxtMnuTicTacToe.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuItmNewGame, Me.MenuItem2, Me.MnuItmAbout, Me.MenuItem1, Me.MnuItmExit})
        '
        'MnuItmNewGame
        '
        Me.MnuItmNewGame.Index = 0
        Me.MnuItmNewGame.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.MnuItmNewGame.Text = "&New Game"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'MnuItmAbout
        '
        Me.MnuItmAbout.Index = 2
        Me.MnuItmAbout.Text = "&About"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "-"
        '
        'MnuItmExit
        '
        Me.MnuItmExit.Index = 4
        Me.MnuItmExit.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.MnuItmExit.Text = "E&xit"
        '
        'frmTicTacToe
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 19)
        Me.ClientSize = New System.Drawing.Size(490, 464)
        Me.ContextMenu = Me.cntxtMnuTicTacToe
        Me.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmTicTacToe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Brileno: Tic-Tac-Toe"

    End Sub

End Class
