-- Rows the program needs to start: company settings (demo mode, no licence key), profiles, one office, one VAT type and the administrator (user admin, password admin).
INSERT INTO dbo.Configuracion (usCIF, usNombreCial, usRazonSocial, usDireccion1, usCPostal, usPoblacion, usProvincia, usTelefono1, usMail, usNSerie, usIDSerie, usEmpresas, usSupervisores, usUsuarios, usEmpresasA, usSupervisoresA, usUsuariosA, bdRutaAplicacion, bdRutaBD, bdRutaInformes, bdRutaFotos, bdRutaDNI, bdRutaLOPD, bdRutaContratosRH, bdRutaCuestionarios, bdRutaFacturas, bdRutaGD, bdRutaGrabaciones, bdExtDNI, bdExtCuestionarios, bdExtFotos, bdDNIAmbasCaras, cfIRPF, EmailSSL, MinutosSR, DecPrecio, decCant, Categoria1, Categoria2, Categoria3, Categoria4, AgendarSR, AgendarLEAD, NuevaAccion, AdminLlamadas, MostrarVencidas, MostrarHVencidas, Avisos, AgenteEditor, TipoIvaPortes, cfComodin, CarroCompra, ArgImport)
VALUES ('B00000000', 'Empresa', 'Empresa S.L.', 'Calle Mayor 1', '28001', 'Madrid', 'Madrid', '910000000', 'info@example.com', '', '', 1, 1, 1, 0, 0, 0, '/tmp/', '/tmp/', 'Informes\', '/tmp/', '/tmp/', '/tmp/', '/tmp/', '/tmp/', '/tmp/', '/tmp/', '/tmp/', '.jpg', '.pdf', '.jpg', 0, 0, 0, 5, 2, 2, 'Actividad', 'Origen', 'Tipo Clte', 'Zona', 0, 0, 0, 0, 0, 0, 0, 0, 'G', '%', '1', '/BGR')
GO
INSERT INTO dbo.Perfiles (Codigo, Descripcion, Orden, Empresa, Supervisor, Operador, Comercial, Cliente, Potencial, Contacto, Centralita) VALUES ('E', 'Empresa (administrador)', '1', 1, 0, 0, 0, 0, 0, 0, 0)
GO
INSERT INTO dbo.Perfiles (Codigo, Descripcion, Orden, Empresa, Supervisor, Operador, Comercial, Cliente, Potencial, Contacto, Centralita) VALUES ('S', 'Supervisor', '2', 0, 1, 0, 0, 0, 0, 0, 0)
GO
INSERT INTO dbo.Perfiles (Codigo, Descripcion, Orden, Empresa, Supervisor, Operador, Comercial, Cliente, Potencial, Contacto, Centralita) VALUES ('O', 'Operador', '3', 0, 0, 1, 0, 0, 0, 0, 0)
GO
INSERT INTO dbo.Perfiles (Codigo, Descripcion, Orden, Empresa, Supervisor, Operador, Comercial, Cliente, Potencial, Contacto, Centralita) VALUES ('M', 'Comercial', '4', 0, 0, 0, 1, 0, 0, 0, 0)
GO
INSERT INTO dbo.Perfiles (Codigo, Descripcion, Orden, Empresa, Supervisor, Operador, Comercial, Cliente, Potencial, Contacto, Centralita) VALUES ('R', 'Centralita', '5', 0, 0, 0, 0, 0, 0, 0, 1)
GO
INSERT INTO dbo.Perfiles (Codigo, Descripcion, Orden, Empresa, Supervisor, Operador, Comercial, Cliente, Potencial, Contacto, Centralita) VALUES ('C', 'Cliente', '6', 0, 0, 0, 0, 1, 0, 0, 0)
GO
INSERT INTO dbo.Perfiles (Codigo, Descripcion, Orden, Empresa, Supervisor, Operador, Comercial, Cliente, Potencial, Contacto, Centralita) VALUES ('P', 'Potencial', '7', 0, 0, 0, 0, 0, 1, 0, 0)
GO
INSERT INTO dbo.Perfiles (Codigo, Descripcion, Orden, Empresa, Supervisor, Operador, Comercial, Cliente, Potencial, Contacto, Centralita) VALUES ('T', 'Contacto', '8', 0, 0, 0, 0, 0, 0, 1, 0)
GO
INSERT INTO dbo.Oficinas (Codigo, Nombre, Orden) VALUES ('01', 'Central', '1')
GO
INSERT INTO dbo.TiposIva (Codigo, Descripcion, Iva, Recargo, Incluido) VALUES ('G', 'General', 21, 5.2, 0)
GO
INSERT INTO dbo.Colaboradores (ID, Codigo, PWD, PIN, Oficina, Perfil, Nombre, Alta, Activo, EmailSSL, AgendaExterna, FindAllContacts, Recordar, ALLOW_ADDING_CONTACTS, AVISOS, Email, EmailCta, EmailPwd, EmailCalendario) VALUES (1, 'admin', 'admin', '', '01', 'E', 'Administrador', GETDATE(), 0, 0, 0, 1, 0, 1, 0, 'crm@norvinor.local', '7Vty6qS+hndwOEAH9aHGClhTIYchh4rnSrqTpJg39k8=', 'KDtS1P9zV+CPhXyd2R2cgw==', 'crm@norvinor.local')
GO
INSERT INTO dbo.Operaciones (Codigo, Descripcion, Serie, Numero) VALUES ('PV', 'Pedido de venta', 'PV', 0)
GO
-- E-mail and SMS for runs on this machine: the SMTP server and the SMS gateway stand-in that start.sh starts. The company's
-- account and the administrator's (EmailCta, EmailPwd: crm@norvinor.local, password x) are kept encrypted as the program keeps them (Utils.CriptoUtil).
UPDATE dbo.Configuracion SET EmailServidor = '127.0.0.1', EmailPuerto = '2525', EmailDireccion = 'crm@norvinor.local', EmailUsu = 'NorviNor CRM', EmailsCC = '', ExploradorDefecto = 0, cfColorFondo = -1, cfColorFoco = -32, EmailCta = '7Vty6qS+hndwOEAH9aHGClhTIYchh4rnSrqTpJg39k8=', EmailPwd = 'KDtS1P9zV+CPhXyd2R2cgw=='
GO
INSERT INTO dbo.SMSConfigWS (Codigo, Activo, Proveedor, Servidor, Enviar, Usuario, Remitente, LimiteCaracteres) VALUES ('MENSATEK', 1, 'MENSATEK', 'http://127.0.0.1:18090/', 'mensatek/enviar', 'crm', 'NorviNor', 160)
GO
INSERT INTO dbo.AccionesTipo (Codigo, Descripcion, Orden, Email, Sms) VALUES ('EMAIL', 'Email', '90', 1, 0)
GO
INSERT INTO dbo.AccionesTipo (Codigo, Descripcion, Orden, Email, Sms) VALUES ('SMS', 'SMS', '91', 0, 1)
GO
-- Results of the call screen's five quick buttons, and the buttons themselves (Parametrica AccBtnN|campaign or * = caption|tooltip|result).
INSERT INTO dbo.Resultados (Codigo, Descripcion, Orden, Accion, Venta, Led, SINRespuesta, NOInteresa, Robinson, Agenda, Cierra, ErrorFax, ErrorNumero) VALUES ('SR', 'Sin respuesta', '91', '*', 0, 0, 1, 0, 0, 0, 0, 0, 0)
GO
INSERT INTO dbo.Resultados (Codigo, Descripcion, Orden, Accion, Venta, Led, SINRespuesta, NOInteresa, Robinson, Agenda, Cierra, ErrorFax, ErrorNumero) VALUES ('EN', 'Número erróneo', '92', '*', 0, 0, 0, 0, 0, 0, 1, 0, 1)
GO
INSERT INTO dbo.Resultados (Codigo, Descripcion, Orden, Accion, Venta, Led, SINRespuesta, NOInteresa, Robinson, Agenda, Cierra, ErrorFax, ErrorNumero) VALUES ('EF', 'Es un fax', '93', '*', 0, 0, 0, 0, 0, 0, 1, 1, 0)
GO
INSERT INTO dbo.Resultados (Codigo, Descripcion, Orden, Accion, Venta, Led, SINRespuesta, NOInteresa, Robinson, Agenda, Cierra, ErrorFax, ErrorNumero) VALUES ('NI', 'No interesa', '94', '*', 0, 0, 0, 1, 0, 0, 1, 0, 0)
GO
INSERT INTO dbo.Resultados (Codigo, Descripcion, Orden, Accion, Venta, Led, SINRespuesta, NOInteresa, Robinson, Agenda, Cierra, ErrorFax, ErrorNumero) VALUES ('RB', 'Robinson', '95', '*', 0, 0, 0, 0, 1, 0, 1, 0, 0)
GO
INSERT INTO dbo.Parametrica (Clave, Valor) VALUES ('AccBtn1|*', 'Sin Rpta.|No contesta|SR')
GO
INSERT INTO dbo.Parametrica (Clave, Valor) VALUES ('AccBtn2|*', 'Error Nº|Número erróneo|EN')
GO
INSERT INTO dbo.Parametrica (Clave, Valor) VALUES ('AccBtn3|*', 'Fax|Es un fax|EF')
GO
INSERT INTO dbo.Parametrica (Clave, Valor) VALUES ('AccBtn4|*', 'No interesa|No le interesa|NI')
GO
INSERT INTO dbo.Parametrica (Clave, Valor) VALUES ('AccBtn5|*', 'Robinson|No desea ser llamado|RB')
GO
