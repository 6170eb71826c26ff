Imports FieldSoftware.PrinterCE_NetCF.PrinterCE_Base

Public Class frmOpcionesAvanzadas

    ' Read again at each showing: the default instance is kept after it closes.
    Private Sub frmOpcionesAvanzadas_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        TextBox1.Text = ConfigGetAtributo("cliente")
        TextBox2.Text = ConfigGetAtributo("telefono")
        TextBox3.Text = ConfigGetAtributo("servidor")
        ' The lists show, and the configuration stores, each enum's name; the speed's in baud.
        LlenarLista(ComboBox1, "impresora", From mIden As PRINTER In [Enum].GetValues(GetType(PRINTER)) Select New CImpresoras(mIden, mIden.ToString()))
        LlenarLista(ComboBox2, "puerto", From mPuerto As PORT In [Enum].GetValues(GetType(PORT)) Select New CPuertos(mPuerto, mPuerto.ToString()))
        LlenarLista(ComboBox3, "velocidad", From mVelocidad As PORT_SPEED In [Enum].GetValues(GetType(PORT_SPEED)) Select New CVelocidadPuertos(mVelocidad, CInt(mVelocidad).ToString()))
    End Sub

    ''' <summary>
    ''' Fills a list and selects the stored item, or the first one when none is stored.
    ''' </summary>
    Private Sub LlenarLista(ByVal lista As ComboBox, ByVal atributo As String, ByVal elementos As IEnumerable(Of Object))
        lista.Items.Clear()
        lista.Items.AddRange(elementos.ToArray())
        lista.SelectedIndex = 0
        Dim mGuardado As String = ConfigGetAtributo(atributo)
        For Each mElemento In lista.Items
            If mElemento.ToString() = mGuardado Then lista.SelectedItem = mElemento
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ConfigSetAtributo("cliente") = TextBox1.Text
        ConfigSetAtributo("telefono") = TextBox2.Text
        ConfigSetAtributo("servidor") = TextBox3.Text
        ConfigSetAtributo("impresora") = ComboBox1.Text
        ConfigSetAtributo("puerto") = ComboBox2.Text
        ConfigSetAtributo("velocidad") = ComboBox3.Text
        Me.Close()
    End Sub

End Class
