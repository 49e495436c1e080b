Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("MelteDex.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property acercade() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("acercade", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property acercadefirma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("acercadefirma", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ayuda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ayuda", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property AyudaXF() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AyudaXF", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bienvenida_firma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bienvenida_firma", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property bienvenidafirma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bienvenidafirma", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cuadrobienvenida_firma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cuadrobienvenida_firma", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cuadrobienvenida_firma_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cuadrobienvenida_firma_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cuadrobienvenida_firma1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cuadrobienvenida_firma1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property firma2() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("firma2", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property salir() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("salir", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Para validar la firma del documento se deben seguir los siguientes pasos:
        '''	1. Cargar documento firmado (*.1so) o introducir la entidad (certificado, firma o sello) en base 64.
        '''	2. En caso de ser firma XAdES cargar el fichero sobre el cual se ha generado la firma
        '''	3. Pulsar el boton verificar.
        '''	4. La firma y el documento son válidos si todos los datos en el apartado &quot;resultados&quot; son validos..
        '''</summary>
        Friend ReadOnly Property saludo() As String
            Get
                Return ResourceManager.GetString("saludo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Para validar la firma del documento se deben seguir los siguientes pasos:
        '''	1. Cargar documento firmado (*.1so) o introducir la entidad (certificado, firma o sello) en base 64.
        '''	2. En caso de ser firma XAdES cargar el fichero original y su firma.
        '''	3. Pulsar el boton verificar.
        '''	4. La firma y el documento son válidos si todos los datos en el apartado &quot;resultados&quot; son validos..
        '''</summary>
        Friend ReadOnly Property saludo2() As String
            Get
                Return ResourceManager.GetString("saludo2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to A continuacion puede realizar dos tareas:
        '''	-Verificar la integridad, autenticidad y vigencia de una firma electrónica.
        '''	-Verificar un sello de tiempo (timestamp) sobre firmas electrónicas.
        '''	
        '''La primera de las funcionalidades que le ofrece el verificador es la de verificar las firmas electrónicas. Con solo seguir los pasos sencillos que le indicamos a continuación, podrá verificar que la integridad, autenticidad y vigencia del documento firmado.
        '''</summary>
        Friend ReadOnly Property saludo3() As String
            Get
                Return ResourceManager.GetString("saludo3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to A continuación puede realizar dos tareas:
        '''	
        '''	-Verificar la integridad, autenticidad y vigencia de una firma eletrónica.
        '''	-Verificar un sello de tiempo de una firma.
        '''	
        '''La primera de las funcionalidades que le ofrece el verificador es la de verificar las firmas electrónicas. Con solo seguir los pasos sencillos que le indicamos a continuación,
        '''podrá comprobar las firmas PDF y XADES que estemos verificando. Recoradamos que las firmas PDF son aquellas que van dentro de los ficheros PDF y las XADES dentro de fic [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property saludo4() As String
            Get
                Return ResourceManager.GetString("saludo4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to A continuamción puede realizar dos tareas:
        '''	
        '''	-Verificar la integridad, autenticidad y vigencia de una firma eletrónica.
        '''	-Verificar un sello de tiempo de una firma.
        '''	
        '''La primera de las funcionalidades que le ofrece el verificador es la de verificar las firmas electrónicas. Con solo seguir los pasos sencillos que le indicamos a continuación, podrá verificar que la integridad, autenticidad y vigencia del documento firmado. Recordamos que las firmas PDF son aquellas que van dentro de los ficheros PDF. Las firmas XAdES van dentro de una carp [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property saludo5() As String
            Get
                Return ResourceManager.GetString("saludo5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property volver() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("volver", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
