<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.iNazevRelace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iCasVys = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iPrefix = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iPost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.iNazevRelace, Me.iCasVys, Me.iSource, Me.iPrefix, Me.iPost})
        Me.DataGridView1.Location = New System.Drawing.Point(29, 35)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(729, 216)
        Me.DataGridView1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(619, 268)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(138, 35)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Potvrdit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(454, 268)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(138, 35)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Zrušit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'iNazevRelace
        '
        Me.iNazevRelace.HeaderText = "Název relace"
        Me.iNazevRelace.Name = "iNazevRelace"
        '
        'iCasVys
        '
        Me.iCasVys.HeaderText = "Čas vysílání (hh:mm:ss)"
        Me.iCasVys.Name = "iCasVys"
        '
        'iSource
        '
        Me.iSource.HeaderText = "Název Zdroje"
        Me.iSource.Name = "iSource"
        '
        'iPrefix
        '
        Me.iPrefix.HeaderText = "Zkratka na začátku názvu souboru (Zkratka zdroje)"
        Me.iPrefix.Name = "iPrefix"
        '
        'iPost
        '
        Me.iPost.HeaderText = "Zkratka na konci názvu souboru (Zkratka relace)"
        Me.iPost.Name = "iPost"
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(785, 326)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Konfigurace relací v souboru "
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents iNazevRelace As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iCasVys As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iPrefix As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iPost As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
