<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmImprimir
    Inherits System.Windows.Forms.Form


#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItemAvanzadas As System.Windows.Forms.MenuItem
    Friend WithEvents MenuAyuda As System.Windows.Forms.MenuItem
    Friend WithEvents MenuConfiguracion As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSalir As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMostrarAyuda As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuAcercaDe As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImprimir))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItemAvanzadas = New System.Windows.Forms.MenuItem
        Me.MenuConfiguracion = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuSalir = New System.Windows.Forms.MenuItem
        Me.MenuAyuda = New System.Windows.Forms.MenuItem
        Me.MenuMostrarAyuda = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuAcercaDe = New System.Windows.Forms.MenuItem
        Me.Button2 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItemAvanzadas)
        Me.mainMenu1.MenuItems.Add(Me.MenuAyuda)
        '
        'MenuItemAvanzadas
        '
        Me.MenuItemAvanzadas.MenuItems.Add(Me.MenuConfiguracion)
        Me.MenuItemAvanzadas.MenuItems.Add(Me.MenuItem2)
        Me.MenuItemAvanzadas.MenuItems.Add(Me.MenuSalir)
        Me.MenuItemAvanzadas.Text = "Avanzadas"
        '
        'MenuConfiguracion
        '
        Me.MenuConfiguracion.Text = "Configuración"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "-"
        '
        'MenuSalir
        '
        Me.MenuSalir.Text = "Salir"
        '
        'MenuAyuda
        '
        Me.MenuAyuda.MenuItems.Add(Me.MenuMostrarAyuda)
        Me.MenuAyuda.MenuItems.Add(Me.MenuItem4)
        Me.MenuAyuda.MenuItems.Add(Me.MenuAcercaDe)
        Me.MenuAyuda.Text = "Ayuda"
        '
        'MenuMostrarAyuda
        '
        Me.MenuMostrarAyuda.Text = "Mostrar Ayuda"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "-"
        '
        'MenuAcercaDe
        '
        Me.MenuAcercaDe.Text = "Acerca de..."
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.PowderBlue
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(3, 223)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(231, 42)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Imprimir"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 40)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(230, 141)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 193)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 18)
        Me.Label1.Text = "Número de copias:"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(119, 193)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(44, 24)
        Me.NumericUpDown1.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 26.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(35, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 42)
        Me.Label2.Text = "DEBUG"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label2.Visible = False
        '
        'frmImprimir
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96, 96)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmImprimir"
        Me.Text = "Print Smart"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
