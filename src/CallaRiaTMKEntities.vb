' Gives the rest of the program one Entity Framework 6 unit of work over the database. It is a
' DbContext whose connection comes from a named connection string and whose model is defined by
' external mapping metadata, not by code conventions. Each public DbSet property exposes one
' entity type for LINQ queries, Find, Add and Remove, and the context tracks every entity it loads
' or attaches through any of these sets. Callers create an instance, read or change entities
' through the sets, then call SaveChanges to write all pending changes together. The instance
' should then be disposed to release its connection and tracked state.
Imports System.Data.Entity
Imports System.Data.Entity.Infrastructure

Namespace Model
''' <summary>
''' DbContext instances are not safe for concurrent use, and their change tracker grows with each
''' entity loaded. Keep one instance per short unit of work rather than sharing it across threads or
''' holding it for the life of the program.
''' </summary>
Public Class CallaRiaTMKEntities
    Inherits DbContext

    ''' <summary>
    ''' Takes no parameters, so configuration alone chooses the database. Pointing at another
    ''' database means editing the configuration entry, not this code.
    ''' </summary>
    Public Sub New()
        ' The name= prefix makes EF look up exactly this key among the application's connection
        ' strings and throw if it is missing. Without the prefix, EF would treat the text as a
        ' database name and could create a database by convention. For the mapping to load, the
        ' entry must be an EntityClient connection string that carries the model metadata
        ' alongside the provider connection string.
        MyBase.New("name=CallaRiaTMKEntities")
    End Sub

    ''' <summary>
    ''' EF calls this only when it has to build the model from code, which happens when the
    ''' connection string carries no mapping metadata.
    ''' </summary>
    Protected Overrides Sub OnModelCreating(modelBuilder As DbModelBuilder)
        ' Throwing here stops EF from quietly inferring a model from the entity classes that would
        ' not match the mapped database. The exception surfaces on first use of the context, for
        ' example the first query against any set. Fluent configuration added here has no effect
        ' while a metadata-based connection string is in use.
        Throw New UnintentionalCodeFirstException()
    End Sub

    ''' <summary>
    ''' DbContext assigns each DbSet property that has a public setter during construction, so none
    ''' of these needs initializing here. They are Overridable so a derived class or test double can
    ''' return a different set. A set is a query root: ctx.Acciones.Where(...) sends no SQL until it
    ''' is enumerated, while Find first checks entities this instance already tracks and only then
    ''' queries the database.
    ''' </summary>
    Public Overridable Property Acciones As DbSet(Of Acciones)
    Public Overridable Property AccionesH As DbSet(Of AccionesH)
    Public Overridable Property AccionesTipo As DbSet(Of AccionesTipo)
    Public Overridable Property Actividades As DbSet(Of Actividades)
    Public Overridable Property Argumentarios As DbSet(Of Argumentarios)
    Public Overridable Property Articulos As DbSet(Of Articulos)
    Public Overridable Property Asuntos As DbSet(Of Asuntos)
    Public Overridable Property Campanas As DbSet(Of Campanas)
    Public Overridable Property CampanasAC As DbSet(Of CampanasAC)
    Public Overridable Property CampanasAr As DbSet(Of CampanasAr)
    Public Overridable Property CampanasCu As DbSet(Of CampanasCu)
    Public Overridable Property CampanasFP As DbSet(Of CampanasFP)
    Public Overridable Property CampanasHI As DbSet(Of CampanasHI)
    Public Overridable Property CampanasLT As DbSet(Of CampanasLT)
    Public Overridable Property CampanasOpe As DbSet(Of CampanasOpe)
    Public Overridable Property CampanasRE As DbSet(Of CampanasRE)
    Public Overridable Property Caracteristicas As DbSet(Of Caracteristicas)
    ''' <summary>
    ''' Each set's type must exist in the mapping metadata. Using a set whose type is not part of
    ''' the model throws once that set is accessed, so adding a property here also needs the model
    ''' to change.
    ''' </summary>
    Public Overridable Property CARACTERISTICAS_CONTACTOS As DbSet(Of CARACTERISTICAS_CONTACTOS)
    Public Overridable Property CARACTERISTICAS_CONTACTOS_LIT As DbSet(Of CARACTERISTICAS_CONTACTOS_LIT)
    Public Overridable Property Cargos As DbSet(Of Cargos)
    Public Overridable Property Categorias As DbSet(Of Categorias)
    Public Overridable Property Centralitas As DbSet(Of Centralitas)
    Public Overridable Property Clientes As DbSet(Of Clientes)
    Public Overridable Property Clientes2R As DbSet(Of Clientes2R)
    Public Overridable Property ClientesCargos As DbSet(Of ClientesCargos)
    Public Overridable Property ClientesCta As DbSet(Of ClientesCta)
    Public Overridable Property ClientesCtas As DbSet(Of ClientesCtas)
    Public Overridable Property ClientesOportunidades As DbSet(Of ClientesOportunidades)
    Public Overridable Property ClientesT As DbSet(Of ClientesT)
    Public Overridable Property CNAE As DbSet(Of CNAE)
    Public Overridable Property Colaboradores As DbSet(Of Colaboradores)
    Public Overridable Property ColaboradoresCom As DbSet(Of ColaboradoresCom)
    Public Overridable Property ColaboradoresCta As DbSet(Of ColaboradoresCta)
    Public Overridable Property ColaboradoresLqCab As DbSet(Of ColaboradoresLqCab)
    Public Overridable Property ComColaboradores As DbSet(Of ComColaboradores)
    Public Overridable Property ComTipos As DbSet(Of ComTipos)
    Public Overridable Property Configuracion As DbSet(Of Configuracion)
    Public Overridable Property Contactos As DbSet(Of Contactos)
    Public Overridable Property CPostales As DbSet(Of CPostales)
    Public Overridable Property cueEscalas As DbSet(Of cueEscalas)
    Public Overridable Property Cuenta As DbSet(Of Cuenta)
    Public Overridable Property Cuestionarios As DbSet(Of Cuestionarios)
    Public Overridable Property CuestionariosC As DbSet(Of CuestionariosC)
    Public Overridable Property CuestionariosLineas As DbSet(Of CuestionariosLineas)
    Public Overridable Property cueTiposRpta As DbSet(Of cueTiposRpta)
    Public Overridable Property Direcciones As DbSet(Of Direcciones)
    Public Overridable Property Dispositivos As DbSet(Of Dispositivos)
    Public Overridable Property Dptos As DbSet(Of Dptos)
    Public Overridable Property Emailings As DbSet(Of Emailings)
    Public Overridable Property Emails As DbSet(Of Emails)
    Public Overridable Property EmailsCtas As DbSet(Of EmailsCtas)
    Public Overridable Property EmpContactos As DbSet(Of EmpContactos)
    Public Overridable Property EmpCta As DbSet(Of EmpCta)
    Public Overridable Property Empresas As DbSet(Of Empresas)
    Public Overridable Property Entidades As DbSet(Of Entidades)
    Public Overridable Property Errores As DbSet(Of Errores)
    Public Overridable Property Escalados As DbSet(Of Escalados)
    Public Overridable Property Etiquetas As DbSet(Of Etiquetas)
    Public Overridable Property Extensiones As DbSet(Of Extensiones)
    Public Overridable Property Facturas As DbSet(Of Facturas)
    Public Overridable Property FotosA As DbSet(Of FotosA)
    Public Overridable Property FotosC As DbSet(Of FotosC)
    Public Overridable Property GDEnlaces As DbSet(Of GDEnlaces)
    Public Overridable Property Importaciones As DbSet(Of Importaciones)
    Public Overridable Property Informes As DbSet(Of Informes)
    Public Overridable Property Inhabiles As DbSet(Of Inhabiles)
    Public Overridable Property KNOWLEDGE As DbSet(Of KNOWLEDGE)
    Public Overridable Property KNOWLEDGE_ATTACHEDS As DbSet(Of KNOWLEDGE_ATTACHEDS)
    Public Overridable Property LibroIva As DbSet(Of LibroIva)
    Public Overridable Property ListasT As DbSet(Of ListasT)
    Public Overridable Property ListaTrabajo As DbSet(Of ListaTrabajo)
    ''' <summary>
    ''' All sets share one change tracker. Changes staged through several sets, say a new row added
    ''' to one and an existing row modified in another, are written by a single SaveChanges call
    ''' inside one transaction. If any statement fails, none of that call's changes are committed.
    ''' </summary>
    Public Overridable Property Llamadas As DbSet(Of Llamadas)
    Public Overridable Property LogCalls As DbSet(Of LogCalls)
    Public Overridable Property Lotes As DbSet(Of Lotes)
    Public Overridable Property LqCab As DbSet(Of LqCab)
    Public Overridable Property Manuales As DbSet(Of Manuales)
    Public Overridable Property Motivos As DbSet(Of Motivos)
    Public Overridable Property Ofertas As DbSet(Of Ofertas)
    Public Overridable Property Oficinas As DbSet(Of Oficinas)
    Public Overridable Property Operaciones As DbSet(Of Operaciones)
    Public Overridable Property Operadores As DbSet(Of Operadores)
    Public Overridable Property Origenes As DbSet(Of Origenes)
    Public Overridable Property Paises As DbSet(Of Paises)
    Public Overridable Property Parametrica As DbSet(Of Parametrica)
    Public Overridable Property Parametros As DbSet(Of Parametros)
    Public Overridable Property Perfiles As DbSet(Of Perfiles)
    Public Overridable Property Personas As DbSet(Of Personas)
    Public Overridable Property Potenciales As DbSet(Of Potenciales)
    Public Overridable Property Prioridades As DbSet(Of Prioridades)
    Public Overridable Property Promociones As DbSet(Of Promociones)
    Public Overridable Property Provincias As DbSet(Of Provincias)
    Public Overridable Property Recursos As DbSet(Of Recursos)
    Public Overridable Property Relaciones As DbSet(Of Relaciones)
    Public Overridable Property Reservas As DbSet(Of Reservas)
    Public Overridable Property Resultados As DbSet(Of Resultados)
    Public Overridable Property Rutas As DbSet(Of Rutas)
    Public Overridable Property RutasExcepciones As DbSet(Of RutasExcepciones)
    Public Overridable Property RutasModificadas As DbSet(Of RutasModificadas)
    Public Overridable Property Situaciones As DbSet(Of Situaciones)
    Public Overridable Property SMS As DbSet(Of SMS)
    Public Overridable Property SMSConfigWS As DbSet(Of SMSConfigWS)
    Public Overridable Property SPS As DbSet(Of SPS)
    Public Overridable Property sysCaptions As DbSet(Of sysCaptions)
    Public Overridable Property sysdiagrams As DbSet(Of sysdiagrams)
    Public Overridable Property sysMsg As DbSet(Of sysMsg)
    Public Overridable Property sysTab As DbSet(Of sysTab)
    Public Overridable Property Tarifas As DbSet(Of Tarifas)
    Public Overridable Property TiposC As DbSet(Of TiposC)
    Public Overridable Property TiposCargo As DbSet(Of TiposCargo)
    Public Overridable Property TiposCarne As DbSet(Of TiposCarne)
    Public Overridable Property TiposCltes As DbSet(Of TiposCltes)
    Public Overridable Property TiposComision As DbSet(Of TiposComision)
    Public Overridable Property TiposContratos As DbSet(Of TiposContratos)
    Public Overridable Property TiposD As DbSet(Of TiposD)
    Public Overridable Property TiposEC As DbSet(Of TiposEC)
    Public Overridable Property TiposFP As DbSet(Of TiposFP)
    Public Overridable Property TiposGD As DbSet(Of TiposGD)
    Public Overridable Property TiposIva As DbSet(Of TiposIva)
    Public Overridable Property TiposT As DbSet(Of TiposT)
    Public Overridable Property TiposTarjetas As DbSet(Of TiposTarjetas)
    Public Overridable Property TiposVia As DbSet(Of TiposVia)
    Public Overridable Property TiposViaINE As DbSet(Of TiposViaINE)
    Public Overridable Property tmpClte As DbSet(Of tmpClte)
    Public Overridable Property Tratamientos As DbSet(Of Tratamientos)
    Public Overridable Property Trazas As DbSet(Of Trazas)
    Public Overridable Property Ventas As DbSet(Of Ventas)
    Public Overridable Property VentasCabeceras As DbSet(Of VentasCabeceras)
    Public Overridable Property VentasIva As DbSet(Of VentasIva)
    Public Overridable Property VentasLineas As DbSet(Of VentasLineas)
    Public Overridable Property VentasPagos As DbSet(Of VentasPagos)
    Public Overridable Property Versiones As DbSet(Of Versiones)
    Public Overridable Property Videos As DbSet(Of Videos)
    Public Overridable Property Vinculos As DbSet(Of Vinculos)
    Public Overridable Property Zonas As DbSet(Of Zonas)
    Public Overridable Property Articulos_H As DbSet(Of Articulos_H)
    Public Overridable Property Clientes_H As DbSet(Of Clientes_H)
    Public Overridable Property Configuracion_old As DbSet(Of Configuracion_old)
    Public Overridable Property EmailsTipos As DbSet(Of EmailsTipos)
    Public Overridable Property MotivosNA As DbSet(Of MotivosNA)
    Public Overridable Property Reservas_tmp As DbSet(Of Reservas_tmp)
    Public Overridable Property TiposBloqueos As DbSet(Of TiposBloqueos)
    Public Overridable Property tmpPedido As DbSet(Of tmpPedido)
    Public Overridable Property CUESTIONARIOS_P As DbSet(Of CUESTIONARIOS_P)
    Public Overridable Property Ingenieros As DbSet(Of Ingenieros)
    Public Overridable Property Intervenciones As DbSet(Of Intervenciones)
    Public Overridable Property PREDICTIVA_RESULTADOS As DbSet(Of PREDICTIVA_RESULTADOS)
    Public Overridable Property Robinson As DbSet(Of Robinson)
    Public Overridable Property Services As DbSet(Of Services)
    Public Overridable Property Servicios As DbSet(Of Servicios)
    Public Overridable Property TGuardias As DbSet(Of TGuardias)
    Public Overridable Property Clientes_backup As DbSet(Of Clientes_backup)
    Public Overridable Property LogCalls_BCK As DbSet(Of LogCalls_BCK)
    Public Overridable Property OFERTAS_BCK As DbSet(Of OFERTAS_BCK)
    Public Overridable Property Reservas_ As DbSet(Of Reservas_)
    Public Overridable Property Pedidos As DbSet(Of Pedidos)
    Public Overridable Property PREDICTIVA_LISTAS As DbSet(Of PREDICTIVA_LISTAS)
    Public Overridable Property stocks As DbSet(Of stocks)
    Public Overridable Property PREDICTIVA_QUEUES As DbSet(Of PREDICTIVA_QUEUES)
    Public Overridable Property PREDICTIVA_OPE As DbSet(Of PREDICTIVA_OPE)
    Public Overridable Property PREDICTIVA_CALLS As DbSet(Of PREDICTIVA_CALLS)
    Public Overridable Property CuestionariosR As DbSet(Of CuestionariosR)
    Public Overridable Property ContactosSS As DbSet(Of ContactosSS)
    Public Overridable Property QUALIFY_CALLS As DbSet(Of QUALIFY_CALLS)
    Public Overridable Property AUXILIAR As DbSet(Of AUXILIAR)
    ''' <summary>
    ''' The property name and the entity type name differ here. Code uses SESIONES to reach the set
    ''' and SESION for its entities, while the table each maps to is fixed by the metadata, not by
    ''' either name.
    ''' </summary>
    Public Overridable Property SESIONES As DbSet(Of SESION)
    ''' <summary>
    ''' MENSAJE instances reached through this set are tracked only by the context that loaded them.
    ''' To save them through another instance, first Attach them there or set their entry state,
    ''' otherwise SaveChanges does not see them.
    ''' </summary>
    Public Overridable Property MENSAJES As DbSet(Of MENSAJE)
End Class
End Namespace
