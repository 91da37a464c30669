<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValues
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstNazevRelace = New System.Windows.Forms.ListBox()
        Me.lstZkratkaZdroje = New System.Windows.Forms.ListBox()
        Me.lstZkratkaRelace = New System.Windows.Forms.ListBox()
        Me.lstCasVysilani = New System.Windows.Forms.ListBox()
        Me.lstZkratky = New System.Windows.Forms.ListBox()
        Me.lstZdroje = New System.Windows.Forms.ListBox()
        Me.lstNewCasVysilani = New System.Windows.Forms.ListBox()
        Me.lstNewZkratkaRelace = New System.Windows.Forms.ListBox()
        Me.lstNewZkratkaZdroje = New System.Windows.Forms.ListBox()
        Me.lstNewNazevRelace = New System.Windows.Forms.ListBox()
        Me.lstNewZdroje = New System.Windows.Forms.ListBox()
        Me.lstNewZkratky = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lstNazevRelace
        '
        Me.lstNazevRelace.FormattingEnabled = True
        Me.lstNazevRelace.Location = New System.Drawing.Point(531, 25)
        Me.lstNazevRelace.Name = "lstNazevRelace"
        Me.lstNazevRelace.Size = New System.Drawing.Size(134, 199)
        Me.lstNazevRelace.TabIndex = 0
        '
        'lstZkratkaZdroje
        '
        Me.lstZkratkaZdroje.FormattingEnabled = True
        Me.lstZkratkaZdroje.Location = New System.Drawing.Point(686, 25)
        Me.lstZkratkaZdroje.Name = "lstZkratkaZdroje"
        Me.lstZkratkaZdroje.Size = New System.Drawing.Size(134, 199)
        Me.lstZkratkaZdroje.TabIndex = 1
        '
        'lstZkratkaRelace
        '
        Me.lstZkratkaRelace.FormattingEnabled = True
        Me.lstZkratkaRelace.Location = New System.Drawing.Point(842, 25)
        Me.lstZkratkaRelace.Name = "lstZkratkaRelace"
        Me.lstZkratkaRelace.Size = New System.Drawing.Size(134, 199)
        Me.lstZkratkaRelace.TabIndex = 2
        '
        'lstCasVysilani
        '
        Me.lstCasVysilani.FormattingEnabled = True
        Me.lstCasVysilani.Location = New System.Drawing.Point(1004, 25)
        Me.lstCasVysilani.Name = "lstCasVysilani"
        Me.lstCasVysilani.Size = New System.Drawing.Size(134, 199)
        Me.lstCasVysilani.TabIndex = 3
        '
        'lstZkratky
        '
        Me.lstZkratky.FormattingEnabled = True
        Me.lstZkratky.Location = New System.Drawing.Point(22, 25)
        Me.lstZkratky.Name = "lstZkratky"
        Me.lstZkratky.Size = New System.Drawing.Size(134, 199)
        Me.lstZkratky.TabIndex = 4
        '
        'lstZdroje
        '
        Me.lstZdroje.FormattingEnabled = True
        Me.lstZdroje.Location = New System.Drawing.Point(177, 25)
        Me.lstZdroje.Name = "lstZdroje"
        Me.lstZdroje.Size = New System.Drawing.Size(134, 199)
        Me.lstZdroje.TabIndex = 5
        '
        'lstNewCasVysilani
        '
        Me.lstNewCasVysilani.FormattingEnabled = True
        Me.lstNewCasVysilani.Location = New System.Drawing.Point(1004, 329)
        Me.lstNewCasVysilani.Name = "lstNewCasVysilani"
        Me.lstNewCasVysilani.Size = New System.Drawing.Size(134, 199)
        Me.lstNewCasVysilani.TabIndex = 9
        '
        'lstNewZkratkaRelace
        '
        Me.lstNewZkratkaRelace.FormattingEnabled = True
        Me.lstNewZkratkaRelace.Location = New System.Drawing.Point(842, 329)
        Me.lstNewZkratkaRelace.Name = "lstNewZkratkaRelace"
        Me.lstNewZkratkaRelace.Size = New System.Drawing.Size(134, 199)
        Me.lstNewZkratkaRelace.TabIndex = 8
        '
        'lstNewZkratkaZdroje
        '
        Me.lstNewZkratkaZdroje.FormattingEnabled = True
        Me.lstNewZkratkaZdroje.Location = New System.Drawing.Point(686, 329)
        Me.lstNewZkratkaZdroje.Name = "lstNewZkratkaZdroje"
        Me.lstNewZkratkaZdroje.Size = New System.Drawing.Size(134, 199)
        Me.lstNewZkratkaZdroje.TabIndex = 7
        '
        'lstNewNazevRelace
        '
        Me.lstNewNazevRelace.FormattingEnabled = True
        Me.lstNewNazevRelace.Location = New System.Drawing.Point(531, 329)
        Me.lstNewNazevRelace.Name = "lstNewNazevRelace"
        Me.lstNewNazevRelace.Size = New System.Drawing.Size(134, 199)
        Me.lstNewNazevRelace.TabIndex = 6
        '
        'lstNewZdroje
        '
        Me.lstNewZdroje.FormattingEnabled = True
        Me.lstNewZdroje.Location = New System.Drawing.Point(177, 329)
        Me.lstNewZdroje.Name = "lstNewZdroje"
        Me.lstNewZdroje.Size = New System.Drawing.Size(134, 199)
        Me.lstNewZdroje.TabIndex = 11
        '
        'lstNewZkratky
        '
        Me.lstNewZkratky.FormattingEnabled = True
        Me.lstNewZkratky.Location = New System.Drawing.Point(22, 329)
        Me.lstNewZkratky.Name = "lstNewZkratky"
        Me.lstNewZkratky.Size = New System.Drawing.Size(134, 199)
        Me.lstNewZkratky.TabIndex = 10
        '
        'frmValues
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1152, 634)
        Me.Controls.Add(Me.lstNewZdroje)
        Me.Controls.Add(Me.lstNewZkratky)
        Me.Controls.Add(Me.lstNewCasVysilani)
        Me.Controls.Add(Me.lstNewZkratkaRelace)
        Me.Controls.Add(Me.lstNewZkratkaZdroje)
        Me.Controls.Add(Me.lstNewNazevRelace)
        Me.Controls.Add(Me.lstZdroje)
        Me.Controls.Add(Me.lstZkratky)
        Me.Controls.Add(Me.lstCasVysilani)
        Me.Controls.Add(Me.lstZkratkaRelace)
        Me.Controls.Add(Me.lstZkratkaZdroje)
        Me.Controls.Add(Me.lstNazevRelace)
        Me.Name = "frmValues"
        Me.Text = "frmValues"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstNazevRelace As ListBox
    Friend WithEvents lstZkratkaZdroje As ListBox
    Friend WithEvents lstZkratkaRelace As ListBox
    Friend WithEvents lstCasVysilani As ListBox
    Friend WithEvents lstZkratky As ListBox
    Friend WithEvents lstZdroje As ListBox
    Friend WithEvents lstNewCasVysilani As ListBox
    Friend WithEvents lstNewZkratkaRelace As ListBox
    Friend WithEvents lstNewZkratkaZdroje As ListBox
    Friend WithEvents lstNewNazevRelace As ListBox
    Friend WithEvents lstNewZdroje As ListBox
    Friend WithEvents lstNewZkratky As ListBox
End Class
