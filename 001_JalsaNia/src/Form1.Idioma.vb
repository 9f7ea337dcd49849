Imports System.Management
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

   'FICHAR'-----------------------------------------------------------------------------------------------------------
    Private Sub MarcarFichajeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcarFichajeToolStripMenuItem.Click
        ' textcompro is emptied and tipo is set before the fingerprint is taken, so both
        ' form-level values already hold their new contents by the time UserIdentify runs.
        textcompro.Text = ""
        tipo = "Fichaje"

        ' NSDK_GetHuella is evaluated first and its return value goes straight into UserIdentify.
        ' This handler does no check of its own on that value, so an empty or failed reading
        ' reaches UserIdentify unchanged.
        UserIdentify(NSDK.NSDK_GetHuella())

    End Sub

   
    ' Registrar '------------------------------------------------------------------------------------------------------------------
    Private Sub MarcarIncidenciaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcarIncidenciaToolStripMenuItem.Click

        ' llenarINCIDENCIAS runs before the dialog opens, so whatever it prepares is already in
        ' place when listinci appears. ShowDialog is modal, so this handler does not return until
        ' that form is closed.
        llenarINCIDENCIAS()
        listinci.ShowDialog()
    End Sub

 
    Private Sub ArchivoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivoToolStripMenuItem.Click

    End Sub
  
    ''' <summary>
    ''' The two language items are kept mutually exclusive by hand. Each click handler checks its
    ''' own item and unchecks the other, because checked ToolStripMenuItems are not grouped the way
    ''' radio buttons are.
    ''' </summary>
    Private Sub InglesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InglesToolStripMenuItem.Click
        EspañolToolStripMenuItem.CheckState = CheckState.Unchecked
        InglesToolStripMenuItem.CheckState = CheckState.Checked
        ' idioma is the form-wide language code: 1 selects English here and 0 selects Spanish in
        ' EspañolToolStripMenuItem_Click. CStr turns 1 into the text "1" before it is stored in
        ' My.Settings.Idioma, so anything reading the setting back gets a string, not a number.
        idioma = 1
        My.Settings.Idioma = CStr(idioma)
        ' The field and the setting are updated before idioma1 rewrites the captions, so once the
        ' handler ends, the stored choice and the visible language agree.
        idioma1()

    End Sub
    ''' <summary>
    ''' Writes the Spanish captions for this form's menus, buttons, labels and tray icon, and for
    ''' the other forms' controls. It has to touch the controls idioma1 touches, because any control
    ''' set in only one of the two methods keeps the previous language's text after a switch.
    ''' </summary>
    Private Sub idioma0()
        ArchivoToolStripMenuItem.Text = "Archivo"
        MinimizarToolStripMenuItem.Text = "Minimizar a Icono"
        USUARIOSToolStripMenuItem.Text = "Usuarios"
        AltaDeUsuarioToolStripMenuItem.Text = "Nuevo Usuario"
        FicharToolStripMenuItem.Text = "Nuevo Fichaje de Usuario"
        ListadoDeUSUARIOSToolStripMenuItem.Text = "Lista de USUARIOS"
        ComprobacionDeHuellasToolStripMenuItem.Text = "Comprobar huella de Usuarios"
        RegistrarIncidenciaToolStripMenuItem.Text = "Añadir Incidencia"
        DepartamentosToolStripMenuItem.Text = "Departamentos"
        DepartametosToolStripMenuItem.Text = "Departamentos"
        SECCIONESToolStripMenuItem.Text = "Secciones"
        
        ' Menu captions are grouped by top-level menu: fichajes, database, incidencias, horarios,
        ' then help and language. The submenu items keep their captions even while a parent is
        ' disabled by the login logic.
        FICHAJESToolStripMenuItem.Text = "Fichajes"
        ListadoDeFichaesToolStripMenuItem.Text = "Listado de Fichajes"
        ListadoDeFICHAJESEmparejadosToolStripMenuItem.Text = "Listado de Fichajes Emparejados"
        EmpleadosTrabajandoActualmenteToolStripMenuItem.Text = "Empleados Actualmente Trabajando"

        BaseDeDatosToolStripMenuItem.Text = "Base de Datos"
        CrearBaseDeDatosToolStripMenuItem.Text = "Crear Base de Datos"
        ElimiarBaseDeDatosToolStripMenuItem.Text = "Eliminar Base de Datos"

        INCIDENCIASToolStripMenuItem.Text = "Incidencias"
        TiposDeIncidenciaToolStripMenuItem.Text = "Tipo de Incidencias"
        ListadoDeINCIDENCIASToolStripMenuItem.Text = "Listado de Incidencia"
        EmpleadosEnIncidenciaAcToolStripMenuItem.Text = "Empleados en Incidencia Actualmente"

        HORARIOSToolStripMenuItem.Text = "Horarios"
        NuevoHorarioToolStripMenuItem.Text = "Nuevo Horario"
        ListadoDeHORARIOSToolStripMenuItem.Text = "Lista de Horarios"

        AcercaDeVELTEVIKRetailToolStripMenuItem1.Text = "Acerca de VELTEVIK Retail"
        AyudaToolStripMenuItem.Text = "Ayuda"
        RegistrarVELTEVIKRetailToolStripMenuItem.Text = "Registrar VELTEVIK Retail"
        IdiomaToolStripMenuItem.Text = "Idioma"
        EspañolToolStripMenuItem.Text = "Español"
        InglesToolStripMenuItem.Text = "Ingles"

        Button1.Text = "Nuevo Fichaje"
        Button2.Text = "Nueva Incidencia"
        GroupBox1.Text = "Comprobacion de Huellas"
        Label1.Text = "Codigo de Usuario"
        Label2.Text = "Nombre de Usuario"
        ' Each With block reaches another form's controls by name: altausuario here, then listusu,
        ' listinci and the rest. A control renamed or removed on one of those forms must be
        ' changed both here and in idioma1.
        With altausuario
            .Label1.Text = "Codigo"
            .Label2.Text = "Nombre"
            .Label3.Text = "Apellido"
            .Label4.Text = "Telefono"
            .Label5.Text = "Fecha Alta"
            .Label7.Text = "Año de nacimiento"
            .Label8.Text = "Cargo"
            .Label9.Text = "Informacion Extra"
            .Label10.Text = "Departament0"
            .Label11.Text = "Seccion"
            .Label12.Text = "Horario"

            .CheckBox1.Text = "Activo"
            .Button1.Text = "Tomar Huella Dactilar"
            .Label13.Text = "No se podra guardar hasta haber tomado la huella del empleado o cancelado su operacion."

            .Button2.Text = "Guardar Usuario"
            .Button3.Text = "Cancelar"
        End With

        ' listusu carries the same field labels as altausuario, Label1 to Label12 without Label6.
        ' It also has its own Activo, modi and guar controls in place of altausuario's CheckBox1
        ' and save button.
        With listusu
            .Label1.Text = "Codigo"
            .Label2.Text = "Nombre"
            .Label3.Text = "Apellido"
            .Label4.Text = "Telefono"
            .Label5.Text = "Fecha Alta"
            .Label7.Text = "Año nacimiento"
            .Label8.Text = "Cargo"
            .Label9.Text = "Informacion Extra"
            .Label10.Text = "Departamento"
            .Label11.Text = "Seccion"
            .Label12.Text = "Horario"

            .Activo.Text = "Activo"
            .modi.Text = "Modificar Usuario"
            .guar.Text = "Guardar Usuario"
            .Button1.Text = "Cancelar"
        End With


        ' The bare .Text in a With block is that form's own window caption. It is set together
        ' with the form's labels, so the title bar follows the language too.
        With listinci
            .Text = "Registrar Incidencia"
            .Label1.Text = "Incidencia"
            .Button1.Text = "Aceptar"
            .Button2.Text = "Cancelar"
        End With

        With departamentos
            .Text = "Department0s"
            .Label1.Text = "Codigo de Departamento"
            .Label2.Text = "Descripcion de Departamento"
            .Button1.Text = "Añadir"
            .Label4.Text = "Codigo de Departamento"
            .Label3.Text = "Descripcion de Departamento"
            .guardep.Text = "Modificar Departamento"
        End With

        With SECCIONES
            .Text = "SECCIONES"
            .Label1.Text = "Departamento"
            .Label2.Text = "Codigo de Seccion"
            .Label3.Text = "Decripcion de Seccion"
            .Button1.Text = "Añadir"
            .Label6.Text = "Departamento"
            .Label5.Text = "Codigo de Seccion"
            .Label4.Text = "Descripcion de Seccion"
            .guarsec.Text = "Modificar Seccion"

        End With
        ' listfich, fichemp and Listadoinci share one set of search captions: whose records, from
        ' date, to date, search and export. fichemp adds three total labels and Listadoinci adds
        ' one.
        With listfich
            .Text = "Listado de FICHAJES"
            .Label1.Text = "Mostrar FICHAJES de"
            .Label2.Text = "Desde el"
            .Label3.Text = "Hasta el"
            .Button1.Text = "Buscar"
            .Button2.Text = "Exportar a Excel"
        End With
        With fichemp
            .Text = "Listado de FICHAJES Emparejados"
            .Label1.Text = "Mostrar FICHAJES de"
            .Label2.Text = "Desde el"
            .Label3.Text = "Hasta el"
            .Button1.Text = "Buscar"
            .Button2.Text = "Exportar a Excel"
            .thoras.Text = "Total Horas Trabajadas:"
            .tretraso.Text = "Total Horas perdidas del horario:"
            .tanticipo.Text = "Total Horas Añadidas al Horario:"
        End With
        With empleact
            .Label1.Text = "Empleados Trabajando Actualemente"
            .Label2.Text = "Empleados Ausentes Actualmente"
            .Button1.Text = "Actualizar"
            .Button2.Text = "Cerrar"
        End With
        With CrearBD
            .Text = "Crear Base de Datos"
            .Label1.Text = "Control"
            .Button1.Text = "Crear BD"
        End With

        With tipoinici
            .Text = "Tipos de Incidencia"
            .Label1.Text = "Tipo Nº"
            .Label2.Text = "Descripcion"
            .Button1.Text = "Guardar"
            .Button2.Text = "Cancelar"
        End With
        With Listadoinci
            .Text = "Listado de INCIDENCIAS"
            .Label1.Text = "Mostrar INCIDENCIAS de"
            .Label2.Text = "Desde el"
            .Label3.Text = "Hasta el"
            .Button1.Text = "Buscar"
            .Button2.Text = "Exportar a Excel"
            .thoras.Text = "Total Horas en INCIDENCIAS"
        End With
        With empleinci
            .Text = "Empleados en Incidencia Actualmente"
            .Label1.Text = "Empleado - Incidencia"
            .Button1.Text = "Actualizar"
            .Button2.Text = "Cerrar"
        End With
        ' Nhorario and listHORARIOS label the same week grid with different numbering. The
        ' schedule number is on Label1 in Nhorario but on Label13 in listHORARIOS. The working-day
        ' caption is on Label13 and Label14 respectively. In both forms Label12 carries the second
        ' entry and Label11 the second exit.
        With Nhorario
            .Text = "Nuevo Horario"
            .Label1.Text = "Horario Nº"
            .Label2.Text = "Lunes"
            .Label3.Text = "Martes"
            .Label4.Text = "Miercoles"
            .Label5.Text = "Jueves"
            .Label6.Text = "Viernes"
            .Label7.Text = "Sabado"
            .Label8.Text = "Domingo"
            .Label9.Text = "Primera Entrada"
            .Label10.Text = "Primera Salida"
            .Label12.Text = "Segunda Entrada"
            .Label11.Text = "Segunda Salida"
            .Label13.Text = "Dia Laborable"
            .Button1.Text = "Guardar"
            .Button2.Text = "Cancelar"

        End With

        With listHORARIOS
            .Text = "Listado de HORARIOS"
            .Label13.Text = "Horario Nº"
            .Label2.Text = "Lunes"
            .Label3.Text = "Martes"
            .Label4.Text = "Miercoles"
            .Label5.Text = "Jueves"
            .Label6.Text = "Viernes"
            .Label7.Text = "Sabado"
            .Label8.Text = "Domingo"
            .Label9.Text = "Primera Entrada"
            .Label10.Text = "Primera Salida"
            .Label12.Text = "Segunda Entrada"
            .Label11.Text = "Segunda Salida"
            .Label14.Text = "Dia Laborable"
            .GroupBox1.Text = "Seleccione"
            .Label15.Text = "Seleccione Horario"
            .Button5.Text = "Siguiente"
            .GroupBox2.Text = "Informacion del Horario"
            .Button2.Text = "Guardar Cambios"
            .Button4.Text = "Atras"
            .Button3.Text = "Cancelar"
        End With

        With acercade
            .Label1.Text = "Velnenix Control de Presencia Retail"
            .Label8.Text = "Nº de Serie VELTEVIK Retail:"
            .Label6.Text = "Todos los Derechos Registrados por VelneNix Biometria  ©  2009"
            .Button1.Text = "Cerrar"
        End With
        ' inicio only gets its registration and serial captions here. Its other labels are not
        ' touched by either language method.
        With inicio
            .Label2.Text = "Registrado a:"
            .Label4.Text = "Numero de Maquina"
            .Label6.Text = "Numero de Serie"
            .Label9.Text = "Todos los Derechos Registrados por VelneNix Biometria  ©  2009"
        End With

        ' These captions belong to the tray menu and the NotifyIcon balloon. Setting
        ' BalloonTipText and BalloonTipTitle here means any balloon shown after a language change
        ' uses the new wording.
        RestaurarVELTEVIKRetailToolStripMenuItem.Text = "Restaurar / Ocultar VELTEVIK Retail"
        MarcarFichajeToolStripMenuItem.Text = "Añadir Nuevo Fichaje"
        MarcarIncidenciaToolStripMenuItem.Text = "Añadir Nueva Incidencia"
        NotifyIcon1.BalloonTipText = "Haga doble click en el icono para restaurar VELTEVIK Retail"
        NotifyIcon1.BalloonTipTitle = "VELTEVIK Retail se minimizo"

    End Sub
    ''' <summary>
    ''' English counterpart of idioma0. It writes English captions to the controls idioma0 writes,
    ''' in the same order, so a control added to one method belongs in the other at the same spot.
    ''' </summary>
    Private Sub idioma1()
        ArchivoToolStripMenuItem.Text = "Files"
        MinimizarToolStripMenuItem.Text = "Minimize to Icon"
        USUARIOSToolStripMenuItem.Text = "Users"
        AltaDeUsuarioToolStripMenuItem.Text = "New User"
        FicharToolStripMenuItem.Text = "Add User Check in"
        ListadoDeUSUARIOSToolStripMenuItem.Text = "User List"
        ComprobacionDeHuellasToolStripMenuItem.Text = "Check User Fingerprints"
        RegistrarIncidenciaToolStripMenuItem.Text = "Add User Incidence"
        DepartamentosToolStripMenuItem.Text = "Departments"
        DepartametosToolStripMenuItem.Text = "Departments"
        SECCIONESToolStripMenuItem.Text = "Sections"
       
        FICHAJESToolStripMenuItem.Text = "Check in List"
        ListadoDeFichaesToolStripMenuItem.Text = "Users Check in List"
        ListadoDeFICHAJESEmparejadosToolStripMenuItem.Text = "Users Check in Paired List"
        EmpleadosTrabajandoActualmenteToolStripMenuItem.Text = "Users Actually Working"

        BaseDeDatosToolStripMenuItem.Text = "Database"
        CrearBaseDeDatosToolStripMenuItem.Text = "Build the Database"
        ElimiarBaseDeDatosToolStripMenuItem.Text = "Delete the Database"

        INCIDENCIASToolStripMenuItem.Text = "Incidences"
        TiposDeIncidenciaToolStripMenuItem.Text = "Types of Incidences"
        ListadoDeINCIDENCIASToolStripMenuItem.Text = "Users Incidences List"
        EmpleadosEnIncidenciaAcToolStripMenuItem.Text = "Users in Incidence Actually"

        HORARIOSToolStripMenuItem.Text = "Schedule"
        NuevoHorarioToolStripMenuItem.Text = "New Schedule"
        ListadoDeHORARIOSToolStripMenuItem.Text = "List Scheduling"

        AcercaDeVELTEVIKRetailToolStripMenuItem1.Text = "About VELTEVIK Retail"
        AyudaToolStripMenuItem.Text = "Help"
        RegistrarVELTEVIKRetailToolStripMenuItem.Text = "Register VELTEVIK Retail"
        IdiomaToolStripMenuItem.Text = "Languaje"
        EspañolToolStripMenuItem.Text = "Spanish"
        InglesToolStripMenuItem.Text = "English"

        Button1.Text = "Add User Check in"
        Button2.Text = "Add User Incidence"
        GroupBox1.Text = "Check User Fingerprints"
        Label1.Text = "User Code"
        Label2.Text = "User Name"
        With altausuario
            .Label1.Text = "User Code"
            .Label2.Text = "User Name"
            .Label3.Text = "last name"
            .Label4.Text = "Telephone"
            .Label5.Text = "Date From"
            .Label7.Text = "Birth year"
            .Label8.Text = "Position"
            .Label9.Text = "Extra Information"
            .Label10.Text = "Department"
            .Label11.Text = "Section"
            .Label12.Text = "Schedule"

            .CheckBox1.Text = "Active"
            .Button1.Text = "Take Fingerprint"
            .Label13.Text = "Can not save until you have taken the track of the employee or terminated its operation."

            .Button2.Text = "Save User"
            .Button3.Text = "Cancel"
        End With
        With listusu
            .Label1.Text = "User Code"
            .Label2.Text = "User Name"
            .Label3.Text = "last name"
            .Label4.Text = "Telephone"
            .Label5.Text = "Date From"
            .Label7.Text = "Birth year"
            .Label8.Text = "Position"
            .Label9.Text = "Extra Information"
            .Label10.Text = "Department"
            .Label11.Text = "Section"
            .Label12.Text = "Schedule"

            .Activo.Text = "Active"
            ' listusu.Button1 is assigned twice in this block. The later assignment stays, so
            ' after idioma1 its caption is Cancel, the same role idioma0 gives it.
            .Button1.Text = "Take Fingerprint"
            .modi.Text = "Modify User"
            .guar.Text = "Save User"
            .Button1.Text = "Cancel"
        End With

        With listinci
            .Text = "Add User Incidence"
            .Label1.Text = "Incidence"
            .Button1.Text = "Ok"
            .Button2.Text = "Cancel"
        End With


        With departamentos
            .Text = "Departments"
            .Label1.Text = "Department Code"
            .Label2.Text = "Department Description"
            .Button1.Text = "Add"
            .Label4.Text = "Department Code"
            .Label3.Text = "Department Description"
            .guardep.Text = "Modify Department"

        End With

        With SECCIONES
            .Text = "Sections"
            .Label1.Text = "Department"
            .Label2.Text = "Section Code"
            .Label3.Text = "Section Description"
            .Button1.Text = "Add"
            .Label6.Text = "Department"
            .Label5.Text = "Section Code"
            .Label4.Text = "Section Description"
            .guarsec.Text = "Modify Section"

        End With
        With listfich
            .Text = "Users Check in List"
            .Label1.Text = "Show Check in of"
            .Label2.Text = "From day"
            .Label3.Text = "To day"
            .Button1.Text = "Search"
            .Button2.Text = "Export to Excel"
        End With
        With fichemp
            .Text = "Users Check in Paired List"
            .Label1.Text = "Show Check in of"
            .Label2.Text = "From day"
            .Label3.Text = "To day"
            .Button1.Text = "Search"
            .Button2.Text = "Export to Excel"
            .thoras.Text = "Total Hours Worked:"
            .tretraso.Text = "Total Hours Lost Time:"
            .tanticipo.Text = "Total Overtime:"
        End With
        With empleact
            .Label1.Text = "Users Working"
            .Label2.Text = "Users Absent"
            .Button1.Text = "Update"
            .Button2.Text = "Close"
        End With
        With CrearBD
            .Text = "Build Database"
            .Label1.Text = "Control"
            .Button1.Text = "Build DB"
        End With

        With tipoinici
            .Text = "Types of Incidence"
            .Label1.Text = "Type #"
            .Label2.Text = "Description"
            .Button1.Text = "Save"
            .Button2.Text = "Cancel"
        End With
        With Listadoinci
            .Text = "Users Incidences List"
            .Label1.Text = "Show Incidences of"
            .Label2.Text = "From day"
            .Label3.Text = "To day"
            .Button1.Text = "Search"
            .Button2.Text = "Export to Excel"
            .thoras.Text = "Total Hours in Incidence"
        End With
        With empleinci
            .Text = "Users in Incidence Actually"
            .Label1.Text = "User - Incidence"
            .Button1.Text = "Update"
            .Button2.Text = "Close"
        End With
        With Nhorario
            .Text = "New Schedule"
            .Label1.Text = "Schedule #"
            .Label2.Text = "Monday"
            .Label3.Text = "Tuesday"
            .Label4.Text = "Wednesday"
            .Label5.Text = "Thursday"
            .Label6.Text = "Friday"
            .Label7.Text = "Sathurday"
            .Label8.Text = "Sunday"
            .Label9.Text = "First Entry"
            .Label10.Text = "First Exit"
            .Label12.Text = "Second Entry"
            .Label11.Text = "Second Exit"
            .Label13.Text = "Business Day"
            .Button1.Text = "Save"
            .Button2.Text = "Cancel"
        End With

        With listHORARIOS
            .Text = "Schedule List"
            .Label13.Text = "Schedule #"
            .Label2.Text = "Monday"
            .Label3.Text = "Tuesday"
            .Label4.Text = "Wednesday"
            .Label5.Text = "Thursday"
            .Label6.Text = "Friday"
            .Label7.Text = "Sathurday"
            .Label8.Text = "Sunday"
            .Label9.Text = "First Entry"
            .Label10.Text = "First Exit"
            .Label12.Text = "Second Entry"
            .Label11.Text = "Second Exit"
            .Label14.Text = "Business Day"
            .GroupBox1.Text = "Select"
            .Label15.Text = "Select Schedule"
            .Button5.Text = "Next"
            .GroupBox2.Text = "Schedule Info"
            .Button2.Text = "Save Changes"
            .Button4.Text = "Back"
            .Button3.Text = "Cancel"
        End With
        With acercade
            .Label1.Text = "VELTEVIK Retail - Time and Attendance"
            .Label8.Text = "VELTEVIK Retail´s Serial #:"
            .Label6.Text = "All rights reserved © 2009 by VelneNix Biometry"
            .Button1.Text = "Close"
        End With
        With inicio
            .Label2.Text = "Registered to"
            .Label4.Text = "Machine Number"
            .Label6.Text = "Serial Number"
            .Label9.Text = "All rights reserved © 2009 by VelneNix Biometry"
        End With
        
        RestaurarVELTEVIKRetailToolStripMenuItem.Text = "Restore / Hide VELTEVIK Retail"
        MarcarFichajeToolStripMenuItem.Text = "Add New User Check in"
        MarcarIncidenciaToolStripMenuItem.Text = "Add New User Incidence"
        NotifyIcon1.BalloonTipText = "Double click on the icon to restore VELTEVIK Retail"
        NotifyIcon1.BalloonTipTitle = "VELTEVIK Retail was minimized"
    End Sub
    ''' <summary>
    ''' Mirror of the English handler: it checks Spanish, unchecks English, stores idioma 0 as the
    ''' text "0" and then applies idioma0. The same order keeps the field, the setting and the
    ''' screen in agreement.
    ''' </summary>
    Private Sub EspañolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EspañolToolStripMenuItem.Click
        EspañolToolStripMenuItem.CheckState = CheckState.Checked
        InglesToolStripMenuItem.CheckState = CheckState.Unchecked
        idioma = 0
        My.Settings.Idioma = CStr(idioma)
        idioma0()

    End Sub

    

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    ' Buttons '-----------------------------------------------------------------------------------------------------------
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub AsociarABaseDeDatosNETToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsociarABaseDeDatosNETToolStripMenuItem.Click

        ' asociar is shown modally, and control returns to this handler only after that dialog
        ' closes.
        asociar.ShowDialog()

    End Sub

    ''' <summary>
    ''' Conexion is called on every tick, so it repeats at Timer1's interval for as long as the
    ''' timer is enabled. A slow Conexion therefore delays the next tick's work.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Conexion()
    End Sub

    ''' <summary>
    ''' Makes the same Conexion call as the timer, on demand. It has no Handles clause, so nothing
    ''' in this file attaches it to a control event.
    ''' </summary>
    Private Sub Button3_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Conexion()

    End Sub

    ''' <summary>
    ''' Both pairs must match before anything is stored, and And evaluates both comparisons. One
    ''' mismatch leaves the settings, pass_Ad and pass_usu unchanged. Example: pwa1 and pwa2 both
    ''' "abc" with pwu1 "x" and pwu2 "y" shows the mismatch message and saves nothing. Two empty
    ''' boxes in a pair count as matching, so blank codes can be stored.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If pwa1.Text = pwa2.Text And pwu1.Text = pwu2.Text Then
            ' The pairs are equal at this point, so taking pwu2 for the user code and pwa1 for the
            ' admin code stores the same values either box holds. pass_Ad and pass_usu are the
            ' copies that Button3_Click_3 compares a login against.
            My.Settings.Cod_usu = pwu2.Text
            My.Settings.Cod_admin = pwa1.Text
            pass_Ad.Text = pwa2.Text
            pass_usu.Text = pwu2.Text
            ' Hiding GroupBox3 closes the code editor that CambiarCodigosToolStripMenuItem_Click
            ' opened. On a mismatch it stays open for another try.
            GroupBox3.Visible = False
            MsgBox("Memorizado")
        Else
            MsgBox("Los passwords no coinciden")
        End If

    End Sub

 
    ''' <summary>
    ''' Login check. Rb1 selects the administrator path; otherwise the user path is taken. The code
    ''' typed into pass_usu_Ad is compared with pass_Ad or pass_usu respectively, the values kept by
    ''' Button4_Click.
    ''' </summary>
    Private Sub Button3_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Rb1.Checked = True Then
            If pass_usu_Ad.Text = pass_Ad.Text Then
                ' Administrator login enables the menu strip plus the three items Button5_Click
                ' switches off: code changes, the database menu and the user list.
                MenuStrip1.Enabled = True
                CambiarCodigosToolStripMenuItem.Enabled = True
                BaseDeDatosToolStripMenuItem.Enabled = True
                ListadoDeUSUARIOSToolStripMenuItem.Enabled = True
                est_Sis.Text = "Sistema de Administrador"
                ' The typed code is cleared only after a successful login. A failed attempt leaves
                ' it in the box and shows an error message instead.
                pass_usu_Ad.Text = ""
                id.Text = "Administrador"
                ' GroupBox2 (the login box) and GroupBox4 swap visibility here, and Button5_Click
                ' swaps them back when the system is locked.
                GroupBox2.Visible = False
                GroupBox4.Visible = True
            Else
                MsgBox("Codigo de Adminstrador erroneo")
            End If
        Else
            ' User login turns off the database menu and the user list but never touches
            ' CambiarCodigosToolStripMenuItem, so that item keeps whatever Enabled state it had.
            ' Example: after Button5_Click has locked the system, the item is disabled, and a user
            ' login leaves it disabled.
            If pass_usu_Ad.Text = pass_usu.Text Then
                MenuStrip1.Enabled = True
                BaseDeDatosToolStripMenuItem.Enabled = False
                ListadoDeUSUARIOSToolStripMenuItem.Enabled = False
                est_Sis.Text = "Sistema de Usuario"
                id.Text = "Usuario"
                GroupBox2.Visible = False
                GroupBox4.Visible = True
                pass_usu_Ad.Text = ""
            Else
                MsgBox("Codigo de Usuario erroneo")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Locks the program by undoing both login paths. It disables the menu strip and the three
    ''' restricted items, shows the login box again, hides GroupBox4 and sets the status text.
    ''' Switching the items off individually means a later user login still finds code changes
    ''' disabled; only the administrator path turns it back on.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        BaseDeDatosToolStripMenuItem.Enabled = False
        ListadoDeUSUARIOSToolStripMenuItem.Enabled = False
        CambiarCodigosToolStripMenuItem.Enabled = False
        MenuStrip1.Enabled = False
        GroupBox2.Visible = True
        GroupBox4.Visible = False
        est_Sis.Text = "Sistema Bloqueado"


    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    ''' <summary>
    ''' Opens the code editor with the current codes already in both boxes of each pair. Pressing
    ''' Button4 with no edits therefore passes the match check and stores the same values again.
    ''' Changing a code means typing the new value into both boxes of its pair.
    ''' </summary>
    Private Sub CambiarCodigosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarCodigosToolStripMenuItem.Click
        pwa1.Text = pass_Ad.Text
        pwa2.Text = pass_Ad.Text
        pwu1.Text = pass_usu.Text
        pwu2.Text = pass_usu.Text
        GroupBox3.Visible = True


    End Sub



End Class
