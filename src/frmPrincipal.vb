#Region " Imports "

Imports System.IO
Imports UTCacher.Comprobaciones
Imports UTCacher.Varios
Imports UTCacher.confi
#End Region

Partial Friend Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        '¿[FORMULARIO PRINCIPAL]?
        If m_vb6FormDefInstance Is Nothing Then
            ' While DefInstance is building the form, it registers itself at once.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    '¿[FORMULARIO PRINCIPAL]?
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If

        '¡Llamada necesaria para el Diseñador!
        InitializeComponent()

        '¡Agregue código de inicialización después de la llamada a InitializeComponent!

    End Sub

#End Region

#Region " Código agregado manualmente "

    Private Shared m_vb6FormDefInstance As frmPrincipal
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmPrincipal
        Get
            ' A closed form is disposed, so a fresh one is created in its place.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPrincipal()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmPrincipal)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

#Region " Método Main "
    ''' <summary> 
    ''' Main de la aplicación
    ''' </summary> 
    ''' <remarks> 
    ''' Punto de entrada de la aplicación. 
    ''' </remarks>
    <STAThread()> _
    Public Shared Sub Main()
        ' This type declares the entry point, so this instance becomes the default instance.
        Application.Run(New frmPrincipal())
    End Sub
#End Region

#Region " Manejadores de eventos "

    Private Sub btnSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub


    Private Sub btnBuscarCache_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscarCache.Click

        Dim resultado As DialogResult = fbdBuscadorDirectorios.ShowDialog()

        If resultado = DialogResult.OK Then
            txtPathCache.Text = fbdBuscadorDirectorios.SelectedPath
            ' Both the text box and confi are updated, since the copy loop reads confi.
            confi.pCache = fbdBuscadorDirectorios.SelectedPath
        End If
    End Sub

    Private Sub btnBuscarDest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscarDest.Click

        Dim resultado As DialogResult = fbdBuscadorDirectorios.ShowDialog()

        If resultado = DialogResult.OK Then
            txtPathDest.Text = fbdBuscadorDirectorios.SelectedPath
            confi.pDestino = fbdBuscadorDirectorios.SelectedPath
        End If
    End Sub

    Private Sub btnAcerca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAcerca.Click
        Dim dlgAcerca As New frmAcerca
        dlgAcerca.ShowDialog()
    End Sub

    Private Sub btnEmpezar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEmpezar.Click

        Dim NombreLog As String
        Dim archivo As String
        Dim ContSeleccionados As Integer
        Dim cont As Integer
        Dim err As Integer
        Dim Total As Integer
        Dim fila As DataRow

        ' Si no existe el archivo cache.ini, avisamos y no continuamos
        If Not IO.File.Exists(Me.txtPathCache.Text + "\cache.ini") Then
            MessageBox.Show("Cache.ini not exists in selected directory.")
        Else
            'Abrimos el archivo cache.ini, el cual es imprescindible para poder desarrollar toda la operación
            Dim archivocache As New StreamReader(txtPathCache.Text + "\cache.ini")

            ' Inputs stay disabled while the copy runs synchronously inside this handler.
            BloquearBotones()

            ' Comprobamos que el directorio cache incluya y permita el acceso del fichero cache.ini
            ' Y que el directorio de destino exista o si no se ha podido crear
            If Not ComprobarDirectorios() Then
                MessageBox.Show("Some directory is not valid.")
            Else
                ContSeleccionados = 0 ' Contador de ficheros coincidentes con la tabla
                cont = 0 ' Contador de archivos que se han podido copiar satisfactoriamente
                err = 0 ' Contador de errores en la copia
                ' The paths in the boxes are used, whether typed or found with Search.
                confi.pCache = txtPathCache.Text
                confi.pDestino = txtPathDest.Text
                ' Recuperamos los archivos seleccionador y cargamos la tabla con ellos
                Dim TablaFicheros As DataTable
                TablaFicheros = Seleccionar()

                ' Counts the same confi.tabla that Seleccionar returns, so Total equals the number
                ' of rows the loop copies and fits the bar's Maximum.
                If Not TablaFicheros Is Nothing Then Total = NumeroFilasSeleccionadas() 'Averiguamos el numero de lineas seleccionadas en el DataSet TablaFicheros que tiene el valor VERDADERO
                pbrBarraProgreso.Maximum = Total

                ' A Nothing table (the selection was cancelled) is not counted and leaves Total at
                ' 0, so either test skips the copy.
                If Not (TablaFicheros Is Nothing Or Total = 0) Then

                    'ACCEDEMOS AL LOG
                    If confi.pLog = True Then
                        NombreLog = log.SacarNombre()
                        ' The Logs folder is placed under the current directory, not the
                        ' executable's folder.
                        If Not System.IO.Directory.Exists(System.IO.Directory.GetCurrentDirectory + "\Logs") Then
                            MkDir(System.IO.Directory.GetCurrentDirectory + "\Logs")
                        End If
                        NombreLog = System.IO.Directory.GetCurrentDirectory + "\Logs\" + NombreLog
                        log.CrearLog(NombreLog)
                    End If

                    ' Inicio del bucle -------------------------------------------
                    lblEstado.Text = "Processing... Please wait."
                    ' The loop runs on the UI thread, so the form is repainted here or the status
                    ' text would not show until the end.
                    Me.Refresh()
                    For Each fila In TablaFicheros.Rows
                        Try
                            ' Column 0 holds the selection flag. Unselected rows do not advance
                            ' the bar, which keeps it in step with Total.
                            If fila(0) = True Then ' Si el fichero esta seleccionado
                                ContSeleccionados += 1

                                ' Creamos el path completo el origen y destino
                                ' La ruta del origen
                                archivo = confi.pCache + "\" & fila(3)

                                ' y la ruta del destino
                                Dim destino As String = confi.pDestino + "\" & fila(1)

                                ' Copiamos el archivo, siempre que ambas rutas queden dentro de sus directorios base
                                Dim copiado As Integer
                                ' Both the destination and the source must resolve inside their
                                ' base folders; otherwise -1 is used, which falls into Case Else
                                ' and is counted as an error.
                                If DentroDeDirectorio(destino, confi.pDestino) AndAlso DentroDeDirectorio(archivo, confi.pCache) Then
                                    copiado = Varios.CopiarFichero(archivo, destino)
                                Else
                                    copiado = -1
                                End If
                                ' The counters change only when logging is on, so they serve the
                                ' log summary alone.
                                Select Case copiado
                                    Case 0
                                        If confi.pLog = True Then
                                            err += 1
                                            log.AñadirLinea("ERROR! Exception trying copy file " + archivo + " to " + destino + ".", NombreLog)
                                        End If
                                    Case 1
                                        If confi.pLog = True Then
                                            cont += 1
                                            log.AñadirLinea("Original file " + archivo + " cannot be passed to " + destino + ".", NombreLog)
                                        End If
                                    Case 2
                                        If confi.pLog = True Then
                                            err += 1
                                            log.AñadirLinea("Original file not exist: " + archivo + " and cannot create destiny file: " + destino + ".", NombreLog)
                                        End If
                                    Case 3
                                        If confi.pLog = True Then
                                            cont += 1
                                            log.AñadirLinea("Original file " + destino + "EXIST--> OVERWRITED", NombreLog)
                                        End If
                                    Case 4
                                        If confi.pLog = True Then
                                            cont += 1
                                            log.AñadirLinea("Destiny file " + destino + "EXIST--> NOT OVERWRITED", NombreLog)
                                        End If
                                    Case Else
                                        If confi.pLog = True Then
                                            err += 1
                                            log.AñadirLinea("Indefined ERROR in create file: " + destino + " from original file: " + archivo, NombreLog)
                                        End If
                                End Select
                                pbrBarraProgreso.Increment(1)
                                ' fin del if
                            End If
                        Catch ex As Exception
                            ' The error is caught per row, so one bad row does not stop the rest;
                            ' the bar is not advanced for that row.
                            MessageBox.Show("Error with the file " & fila(1) & ". " & ex.Message)
                        End Try
                    Next
                    ' fin del for each fila
                    log.CerrarLog(NombreLog, ContSeleccionados, cont, err)
                End If
            End If
            archivocache.Close()
        End If

        ' Runs on every path, including the early exits, and also resets the progress bar to 0.
        DesbloquearBotones()

        lblEstado.Text = ""
    End Sub

    Private Sub mnuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSalir.Click
        Me.Close()
    End Sub

    Private Sub mnuConf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConf.Click
        Dim dlgConf As New frmConfiguracion
        dlgConf.ShowDialog()
        ' The dialog may have changed confi, so the boxes are reloaded from it.
        Me.txtPathCache.Text = confi.pCache
        Me.txtPathDest.Text = confi.pDestino
    End Sub

    Private Sub mnuAcerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAcerca.Click
        Dim dlgAcerca As New frmAcerca
        dlgAcerca.ShowDialog()
    End Sub

    Private Sub mnuEsp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEsp.Click
        If Me.mnuEsp.Checked = False Then
            Me.mnuEsp.Checked = True
        Else
            Me.mnuEsp.Checked = False
        End If

    End Sub

#End Region

#Region " Funciones y métodos privados "

    Private Sub BloquearBotones()
        Me.txtPathCache.Enabled = False
        Me.txtPathDest.Enabled = False
        Me.btnBuscarCache.Enabled = False
        Me.btnBuscarDest.Enabled = False
        Me.btnEmpezar.Enabled = False
        Me.mnuHerra.Enabled = False
        Me.lblEstado.Text = "Processing... Please wait."
        ' The label is repainted at once because the handler blocks the message loop.
        Me.lblEstado.Refresh()
    End Sub

    Private Sub DesbloquearBotones()
        Me.txtPathCache.Enabled = True
        Me.txtPathDest.Enabled = True
        Me.btnBuscarCache.Enabled = True
        Me.btnBuscarDest.Enabled = True
        Me.btnEmpezar.Enabled = True
        Me.mnuHerra.Enabled = True
        Me.pbrBarraProgreso.Value = 0
        Me.lblEstado.Text = ""
    End Sub

    Private Function ComprobarDirectorios() As Boolean
        ' Comprobamos que el directorio cache incluya el fichero cache.ini
        If Comprobaciones.CompExisteFichero(txtPathCache.Text + "\cache.ini") = False Then
            MessageBox.Show("I cannot file 'cache.ini' in the selected directory. Operation cannot be continued.")
            Return False
        End If

        ' Comprobamos que el directorio de destino exista
        ' Si no exista contamos con los permisos para crearlo
        If Comprobaciones.CompExisteDirectorio(Me.txtPathDest.Text) = False Then
            Try
                MkDir(Me.txtPathDest.Text)
            Catch
                MessageBox.Show("An error has occurred in creating directory proccess. You need owner or administrator privileges.")
                Return False
            End Try
        End If

        Return True
    End Function

    ''' <summary>
    ''' On an exception, returns the count reached so far.
    ''' </summary>
    Private Function NumeroFilasSeleccionadas() As Integer
        Dim fila As DataRow
        Dim numFilas As Integer

        Try
            numFilas = 0
            For Each fila In confi.tabla.Rows
                If fila(0) = True Then
                    numFilas += 1
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return numFilas
    End Function

    Private Function Seleccionar() As DataTable
        Dim dlgSeleccion As New frmSeleccion
        ' Only Accept returns the table; Cancel or the close box gives Nothing.
        If dlgSeleccion.ShowDialog() <> DialogResult.OK Then Return Nothing
        Return confi.tabla
    End Function

    ''' <summary>
    ''' Resolves both paths with Path.GetFullPath so ".." segments are applied before comparing. The
    ''' "\" appended to the base stops a sibling sharing its prefix from matching. Example: base
    ''' "C:\UT" becomes "C:\UT\" (6 chars); "C:\UT2\x" fails the prefix test, and
    ''' "C:\UT\..\Windows\x" resolves to "C:\Windows\x" and fails too.
    ''' </summary>
    Private Function DentroDeDirectorio(ByVal ruta As String, ByVal baseDir As String) As Boolean
        Dim baseCompleta As String = Path.GetFullPath(baseDir + "\")
        Dim rutaCompleta As String = Path.GetFullPath(ruta)
        ' A path no longer than the base cannot lie strictly inside it, so the base directory
        ' itself returns False.
        If rutaCompleta.Length <= baseCompleta.Length Then
            Return False
        End If
        ' Compares only the first baseCompleta.Length characters, ignoring case as Windows paths
        ' do.
        Return String.Compare(rutaCompleta, 0, baseCompleta, 0, baseCompleta.Length, True) = 0
    End Function
#End Region

#Region "  FUNCIONES Y PROCEDIMIENTOS AÑADIDOS  "

    Private Sub frmPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Comprobamos si existe el fichero de Configuración, si no existe lo creamos
        If IO.File.Exists(System.IO.Directory.GetCurrentDirectory + "\UTCacher.ini") = False Then
            confi.CreaFicheroConf()
        End If
        'Cargamos la configuración del fichero de Configuración
        confi.CargarConfiguracion()

        'Cargamos los cuadros de texto con los valores de Configuración
        txtPathCache.Text = confi.pCache
        txtPathDest.Text = confi.pDestino
    End Sub

#End Region

End Class
