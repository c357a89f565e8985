''' <summary>
''' Shows and edits the program settings held in the shared confi object. On load it calls
''' CargarConfiguracion and then copies the overwrite, subdirectory and log flags and the cache and
''' destination paths into the controls. Aceptar writes all five values back to confi before calling
''' GuardarConfiguracion, so the save sees the edits, and then closes the form. Cancelar closes
''' without touching confi, so edits are dropped. Both browse buttons share one folder dialog and
''' change their text box only when it returns OK.
''' </summary>
Public Class frmConfiguracion

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        confi.pOverwrite = chkSobreescribir.Checked
        confi.pSubdirectorios = chkCrearSubdirectorios.Checked
        confi.pLog = chkCrearLog.Checked
        confi.pCache = txtCache.Text
        confi.pDestino = txtDestino.Text
        confi.GuardarConfiguracion()
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub btnExaCache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExaCache.Click
        Dim resultado As DialogResult = fbdBuscadorDirectorios.ShowDialog
        If resultado = DialogResult.OK Then
            txtCache.Text = fbdBuscadorDirectorios.SelectedPath
        End If
    End Sub

    Private Sub btnExaDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExaDestino.Click
        Dim resultado As DialogResult = fbdBuscadorDirectorios.ShowDialog
        If resultado = DialogResult.OK Then
            txtDestino.Text = fbdBuscadorDirectorios.SelectedPath
        End If
    End Sub

    Private Sub Configuracion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Cargamos configuración previa
        confi.CargarConfiguracion()
        chkSobreescribir.Checked = confi.pOverwrite
        chkCrearSubdirectorios.Checked = confi.pSubdirectorios
        chkCrearLog.Checked = confi.pLog
        txtCache.Text = confi.pCache
        txtDestino.Text = confi.pDestino

    End Sub
End Class
