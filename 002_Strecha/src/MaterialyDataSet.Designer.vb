Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("MaterialyDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class MaterialyDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableCenik As CenikDataTable
    
    Private tableConfig As ConfigDataTable
    
    Private tableChyby_vložení As Chyby_vloženíDataTable
    
    Private tableKlima_Vypocet As Klima_VypocetDataTable
    
    Private tableKlima_VypoctoveHodnoty As Klima_VypoctoveHodnotyDataTable
    
    Private tableKlima13788 As Klima13788DataTable
    
    Private tableKlima730540 As Klima730540DataTable
    
    Private tableMaterial As MaterialDataTable
    
    Private tableProjekt As ProjektDataTable
    
    Private tableProjekt_Ekonomika As Projekt_EkonomikaDataTable
    
    Private tableProjekt_Vrstvy As Projekt_VrstvyDataTable
    
    Private tableVersion As VersionDataTable
    
    Private relationProjekt_Projekt_Vrstvy As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(String)))
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Cenik")) Is Nothing) Then
                MyBase.Tables.Add(New CenikDataTable(ds.Tables("Cenik")))
            End If
            If (Not (ds.Tables("Config")) Is Nothing) Then
                MyBase.Tables.Add(New ConfigDataTable(ds.Tables("Config")))
            End If
            If (Not (ds.Tables("Chyby vložení")) Is Nothing) Then
                MyBase.Tables.Add(New Chyby_vloženíDataTable(ds.Tables("Chyby vložení")))
            End If
            If (Not (ds.Tables("Klima_Vypocet")) Is Nothing) Then
                MyBase.Tables.Add(New Klima_VypocetDataTable(ds.Tables("Klima_Vypocet")))
            End If
            If (Not (ds.Tables("Klima_VypoctoveHodnoty")) Is Nothing) Then
                MyBase.Tables.Add(New Klima_VypoctoveHodnotyDataTable(ds.Tables("Klima_VypoctoveHodnoty")))
            End If
            If (Not (ds.Tables("Klima13788")) Is Nothing) Then
                MyBase.Tables.Add(New Klima13788DataTable(ds.Tables("Klima13788")))
            End If
            If (Not (ds.Tables("Klima730540")) Is Nothing) Then
                MyBase.Tables.Add(New Klima730540DataTable(ds.Tables("Klima730540")))
            End If
            If (Not (ds.Tables("Material")) Is Nothing) Then
                MyBase.Tables.Add(New MaterialDataTable(ds.Tables("Material")))
            End If
            If (Not (ds.Tables("Projekt")) Is Nothing) Then
                MyBase.Tables.Add(New ProjektDataTable(ds.Tables("Projekt")))
            End If
            If (Not (ds.Tables("Projekt_Ekonomika")) Is Nothing) Then
                MyBase.Tables.Add(New Projekt_EkonomikaDataTable(ds.Tables("Projekt_Ekonomika")))
            End If
            If (Not (ds.Tables("Projekt_Vrstvy")) Is Nothing) Then
                MyBase.Tables.Add(New Projekt_VrstvyDataTable(ds.Tables("Projekt_Vrstvy")))
            End If
            If (Not (ds.Tables("Version")) Is Nothing) Then
                MyBase.Tables.Add(New VersionDataTable(ds.Tables("Version")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Cenik() As CenikDataTable
        Get
            Return Me.tableCenik
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Config() As ConfigDataTable
        Get
            Return Me.tableConfig
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Chyby_vložení() As Chyby_vloženíDataTable
        Get
            Return Me.tableChyby_vložení
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Klima_Vypocet() As Klima_VypocetDataTable
        Get
            Return Me.tableKlima_Vypocet
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Klima_VypoctoveHodnoty() As Klima_VypoctoveHodnotyDataTable
        Get
            Return Me.tableKlima_VypoctoveHodnoty
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Klima13788() As Klima13788DataTable
        Get
            Return Me.tableKlima13788
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Klima730540() As Klima730540DataTable
        Get
            Return Me.tableKlima730540
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Material() As MaterialDataTable
        Get
            Return Me.tableMaterial
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Projekt() As ProjektDataTable
        Get
            Return Me.tableProjekt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Projekt_Ekonomika() As Projekt_EkonomikaDataTable
        Get
            Return Me.tableProjekt_Ekonomika
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Projekt_Vrstvy() As Projekt_VrstvyDataTable
        Get
            Return Me.tableProjekt_Vrstvy
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Version() As VersionDataTable
        Get
            Return Me.tableVersion
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As MaterialyDataSet = CType(MyBase.Clone,MaterialyDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("Cenik")) Is Nothing) Then
                MyBase.Tables.Add(New CenikDataTable(ds.Tables("Cenik")))
            End If
            If (Not (ds.Tables("Config")) Is Nothing) Then
                MyBase.Tables.Add(New ConfigDataTable(ds.Tables("Config")))
            End If
            If (Not (ds.Tables("Chyby vložení")) Is Nothing) Then
                MyBase.Tables.Add(New Chyby_vloženíDataTable(ds.Tables("Chyby vložení")))
            End If
            If (Not (ds.Tables("Klima_Vypocet")) Is Nothing) Then
                MyBase.Tables.Add(New Klima_VypocetDataTable(ds.Tables("Klima_Vypocet")))
            End If
            If (Not (ds.Tables("Klima_VypoctoveHodnoty")) Is Nothing) Then
                MyBase.Tables.Add(New Klima_VypoctoveHodnotyDataTable(ds.Tables("Klima_VypoctoveHodnoty")))
            End If
            If (Not (ds.Tables("Klima13788")) Is Nothing) Then
                MyBase.Tables.Add(New Klima13788DataTable(ds.Tables("Klima13788")))
            End If
            If (Not (ds.Tables("Klima730540")) Is Nothing) Then
                MyBase.Tables.Add(New Klima730540DataTable(ds.Tables("Klima730540")))
            End If
            If (Not (ds.Tables("Material")) Is Nothing) Then
                MyBase.Tables.Add(New MaterialDataTable(ds.Tables("Material")))
            End If
            If (Not (ds.Tables("Projekt")) Is Nothing) Then
                MyBase.Tables.Add(New ProjektDataTable(ds.Tables("Projekt")))
            End If
            If (Not (ds.Tables("Projekt_Ekonomika")) Is Nothing) Then
                MyBase.Tables.Add(New Projekt_EkonomikaDataTable(ds.Tables("Projekt_Ekonomika")))
            End If
            If (Not (ds.Tables("Projekt_Vrstvy")) Is Nothing) Then
                MyBase.Tables.Add(New Projekt_VrstvyDataTable(ds.Tables("Projekt_Vrstvy")))
            End If
            If (Not (ds.Tables("Version")) Is Nothing) Then
                MyBase.Tables.Add(New VersionDataTable(ds.Tables("Version")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableCenik = CType(MyBase.Tables("Cenik"),CenikDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCenik) Is Nothing) Then
                Me.tableCenik.InitVars
            End If
        End If
        Me.tableConfig = CType(MyBase.Tables("Config"),ConfigDataTable)
        If (initTable = true) Then
            If (Not (Me.tableConfig) Is Nothing) Then
                Me.tableConfig.InitVars
            End If
        End If
        Me.tableChyby_vložení = CType(MyBase.Tables("Chyby vložení"),Chyby_vloženíDataTable)
        If (initTable = true) Then
            If (Not (Me.tableChyby_vložení) Is Nothing) Then
                Me.tableChyby_vložení.InitVars
            End If
        End If
        Me.tableKlima_Vypocet = CType(MyBase.Tables("Klima_Vypocet"),Klima_VypocetDataTable)
        If (initTable = true) Then
            If (Not (Me.tableKlima_Vypocet) Is Nothing) Then
                Me.tableKlima_Vypocet.InitVars
            End If
        End If
        Me.tableKlima_VypoctoveHodnoty = CType(MyBase.Tables("Klima_VypoctoveHodnoty"),Klima_VypoctoveHodnotyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableKlima_VypoctoveHodnoty) Is Nothing) Then
                Me.tableKlima_VypoctoveHodnoty.InitVars
            End If
        End If
        Me.tableKlima13788 = CType(MyBase.Tables("Klima13788"),Klima13788DataTable)
        If (initTable = true) Then
            If (Not (Me.tableKlima13788) Is Nothing) Then
                Me.tableKlima13788.InitVars
            End If
        End If
        Me.tableKlima730540 = CType(MyBase.Tables("Klima730540"),Klima730540DataTable)
        If (initTable = true) Then
            If (Not (Me.tableKlima730540) Is Nothing) Then
                Me.tableKlima730540.InitVars
            End If
        End If
        Me.tableMaterial = CType(MyBase.Tables("Material"),MaterialDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMaterial) Is Nothing) Then
                Me.tableMaterial.InitVars
            End If
        End If
        Me.tableProjekt = CType(MyBase.Tables("Projekt"),ProjektDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProjekt) Is Nothing) Then
                Me.tableProjekt.InitVars
            End If
        End If
        Me.tableProjekt_Ekonomika = CType(MyBase.Tables("Projekt_Ekonomika"),Projekt_EkonomikaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProjekt_Ekonomika) Is Nothing) Then
                Me.tableProjekt_Ekonomika.InitVars
            End If
        End If
        Me.tableProjekt_Vrstvy = CType(MyBase.Tables("Projekt_Vrstvy"),Projekt_VrstvyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProjekt_Vrstvy) Is Nothing) Then
                Me.tableProjekt_Vrstvy.InitVars
            End If
        End If
        Me.tableVersion = CType(MyBase.Tables("Version"),VersionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVersion) Is Nothing) Then
                Me.tableVersion.InitVars
            End If
        End If
        Me.relationProjekt_Projekt_Vrstvy = Me.Relations("Projekt_Projekt_Vrstvy")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "MaterialyDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/MaterialyDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCenik = New CenikDataTable
        MyBase.Tables.Add(Me.tableCenik)
        Me.tableConfig = New ConfigDataTable
        MyBase.Tables.Add(Me.tableConfig)
        Me.tableChyby_vložení = New Chyby_vloženíDataTable
        MyBase.Tables.Add(Me.tableChyby_vložení)
        Me.tableKlima_Vypocet = New Klima_VypocetDataTable
        MyBase.Tables.Add(Me.tableKlima_Vypocet)
        Me.tableKlima_VypoctoveHodnoty = New Klima_VypoctoveHodnotyDataTable
        MyBase.Tables.Add(Me.tableKlima_VypoctoveHodnoty)
        Me.tableKlima13788 = New Klima13788DataTable
        MyBase.Tables.Add(Me.tableKlima13788)
        Me.tableKlima730540 = New Klima730540DataTable
        MyBase.Tables.Add(Me.tableKlima730540)
        Me.tableMaterial = New MaterialDataTable
        MyBase.Tables.Add(Me.tableMaterial)
        Me.tableProjekt = New ProjektDataTable
        MyBase.Tables.Add(Me.tableProjekt)
        Me.tableProjekt_Ekonomika = New Projekt_EkonomikaDataTable
        MyBase.Tables.Add(Me.tableProjekt_Ekonomika)
        Me.tableProjekt_Vrstvy = New Projekt_VrstvyDataTable
        MyBase.Tables.Add(Me.tableProjekt_Vrstvy)
        Me.tableVersion = New VersionDataTable
        MyBase.Tables.Add(Me.tableVersion)
        Me.relationProjekt_Projekt_Vrstvy = New Global.System.Data.DataRelation("Projekt_Projekt_Vrstvy", New Global.System.Data.DataColumn() {Me.tableProjekt.PK_ProjektColumn}, New Global.System.Data.DataColumn() {Me.tableProjekt_Vrstvy.Fk_projektColumn}, false)
        Me.Relations.Add(Me.relationProjekt_Projekt_Vrstvy)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeCenik() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeConfig() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeChyby_vložení() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeKlima_Vypocet() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeKlima_VypoctoveHodnoty() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeKlima13788() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeKlima730540() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeMaterial() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeProjekt() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeProjekt_Ekonomika() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeProjekt_Vrstvy() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeVersion() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
End Class
