' Each public property reads and writes its own private v-prefixed field directly, with no
' validation or side effects. CargarCombos fills the form's lookup lists by calling sixteen
' loaders in a fixed order while SWCargando is True.
Imports System.Net.Mail
Imports System.Drawing.Text

Partial Public Class frmFicha1
    Inherits System.Windows.Forms.Form

    Public Property Inicializado As Boolean
        Get
            Return vInicializado
        End Get
        Set(value As Boolean)
            vInicializado = value
        End Set
    End Property
    Public Property CrearNuevo As Boolean
        Get
            Return vCrearNuevo
        End Get
        Set(value As Boolean)
            vCrearNuevo = value
        End Set
    End Property

    Public Property BuscadorVisible As Boolean
        Get
            Return vBuscadorVisible
        End Get
        Set(value As Boolean)
            vBuscadorVisible = value
        End Set
    End Property
    ''' <summary>
    ''' frmModal reads and writes its own field, vfrmModal, kept apart from BuscadorVisible.
    ''' </summary>
    Public Property frmModal As Boolean
        Get
            Return vfrmModal
        End Get
        Set(value As Boolean)
            vfrmModal = value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored as a Long with no range check, so zero or negative values are kept
    ''' exactly as given.
    ''' </summary>
    Public Property ContactoID As Long
        Get
            Return vContactoID
        End Get
        Set(value As Long)
            vContactoID = value
        End Set
    End Property
    ''' <summary>
    ''' Any string, including Nothing or an empty one, is stored as is.
    ''' </summary>
    Public Property ContactoTipo As String
        Get
            Return vContactoTipo
        End Get
        Set(value As String)
            vContactoTipo = value
        End Set
    End Property
    Private Sub CargarCombos()
        ' SWCargando stays True through every loader call and is cleared only after the last one
        ' returns.
        SWCargando = True
        'Calculando
        CargarTiposVia()
        CargarTratamientos()
        CargarTCltes()
        CargarZonas()
        CargarFP()
        CargarActividades()
        CargarRelaciones()
        CargarOrigenes()
        CargarColaboradores()
        CargarPaises()
        CargarCargos()
        CargarEC()
        CargarTiposCarnet()
        CargarTiposGD()
        CargarCNAE()
        CargarSPS()
        ' If a loader throws, this line is skipped and SWCargando stays True, because no
        ' Try/Finally wraps the calls.
        SWCargando = False
    End Sub

End Class
