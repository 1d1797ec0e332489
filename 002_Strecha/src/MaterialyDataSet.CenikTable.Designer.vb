Option Strict Off
Option Explicit On

Partial Public Class MaterialyDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub ConfigRowChangeEventHandler(ByVal sender As Object, ByVal e As ConfigRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Chyby_vloženíRowChangeEventHandler(ByVal sender As Object, ByVal e As Chyby_vloženíRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Klima_VypocetRowChangeEventHandler(ByVal sender As Object, ByVal e As Klima_VypocetRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Klima_VypoctoveHodnotyRowChangeEventHandler(ByVal sender As Object, ByVal e As Klima_VypoctoveHodnotyRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Klima13788RowChangeEventHandler(ByVal sender As Object, ByVal e As Klima13788RowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Klima730540RowChangeEventHandler(ByVal sender As Object, ByVal e As Klima730540RowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub MaterialRowChangeEventHandler(ByVal sender As Object, ByVal e As MaterialRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Projekt_EkonomikaRowChangeEventHandler(ByVal sender As Object, ByVal e As Projekt_EkonomikaRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Projekt_VrstvyRowChangeEventHandler(ByVal sender As Object, ByVal e As Projekt_VrstvyRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub VersionRowChangeEventHandler(ByVal sender As Object, ByVal e As VersionRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Public Class CenikDataTable
        Inherits Global.System.Data.TypedTableBase(Of CenikRow)
        
        Private columnPk_Cenik As Global.System.Data.DataColumn
        
        Private columnFk_Material As Global.System.Data.DataColumn
        
        Private columnNazev As Global.System.Data.DataColumn
        
        Private columnTloustka As Global.System.Data.DataColumn
        
        Private columnSirka As Global.System.Data.DataColumn
        
        Private columnDelka As Global.System.Data.DataColumn
        
        Private _columnCena__Kc_m2_ As Global.System.Data.DataColumn
        
        Private columnValidRec As Global.System.Data.DataColumn
        
        Private columnUserDef1 As Global.System.Data.DataColumn
        
        Private columnUserDef2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Cenik"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pk_CenikColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPk_Cenik
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Fk_MaterialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFk_Material
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NazevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNazev
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TloustkaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTloustka
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SirkaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSirka
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DelkaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelka
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Cena__Kc_m2_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnCena__Kc_m2_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ValidRecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValidRec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UserDef1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserDef1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UserDef2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserDef2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CenikDataTable = CType(MyBase.Clone,CenikDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CenikDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPk_Cenik = MyBase.Columns("Pk_Cenik")
            Me.columnFk_Material = MyBase.Columns("Fk_Material")
            Me.columnNazev = MyBase.Columns("Nazev")
            Me.columnTloustka = MyBase.Columns("Tloustka")
            Me.columnSirka = MyBase.Columns("Sirka")
            Me.columnDelka = MyBase.Columns("Delka")
            Me._columnCena__Kc_m2_ = MyBase.Columns("Cena (Kc/m2)")
            Me.columnValidRec = MyBase.Columns("ValidRec")
            Me.columnUserDef1 = MyBase.Columns("UserDef1")
            Me.columnUserDef2 = MyBase.Columns("UserDef2")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPk_Cenik = New Global.System.Data.DataColumn("Pk_Cenik", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPk_Cenik)
            Me.columnFk_Material = New Global.System.Data.DataColumn("Fk_Material", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFk_Material)
            Me.columnNazev = New Global.System.Data.DataColumn("Nazev", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNazev)
            Me.columnTloustka = New Global.System.Data.DataColumn("Tloustka", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTloustka)
            Me.columnSirka = New Global.System.Data.DataColumn("Sirka", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSirka)
            Me.columnDelka = New Global.System.Data.DataColumn("Delka", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelka)
            Me._columnCena__Kc_m2_ = New Global.System.Data.DataColumn("Cena (Kc/m2)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._columnCena__Kc_m2_)
            Me.columnValidRec = New Global.System.Data.DataColumn("ValidRec", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValidRec)
            Me.columnUserDef1 = New Global.System.Data.DataColumn("UserDef1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserDef1)
            Me.columnUserDef2 = New Global.System.Data.DataColumn("UserDef2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserDef2)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPk_Cenik}, true))
            Me.columnPk_Cenik.AutoIncrement = true
            Me.columnPk_Cenik.AutoIncrementSeed = -1
            Me.columnPk_Cenik.AutoIncrementStep = -1
            Me.columnPk_Cenik.AllowDBNull = false
            Me.columnPk_Cenik.Unique = true
            Me.columnNazev.MaxLength = 255
            Me.columnTloustka.MaxLength = 50
            Me.columnSirka.MaxLength = 50
            Me.columnDelka.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CenikRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CenikRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ConfigDataTable
        Inherits Global.System.Data.TypedTableBase(Of ConfigRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Config"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ParNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ParValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParValue
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ConfigRowChanging As ConfigRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ConfigRowChanged As ConfigRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ConfigRowDeleting As ConfigRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ConfigRowDeleted As ConfigRowChangeEventHandler
    End Class
    
    Partial Public Class ProjektDataTable
        Inherits Global.System.Data.TypedTableBase(Of ProjektRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Datum_VytvoreniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatum_Vytvoreni
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MustrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMustr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Vypocet_QColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVypocet_Q
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Vypocet_UColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVypocet_U
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProjektDataTable = CType(MyBase.Clone,ProjektDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProjektDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPK_Projekt = MyBase.Columns("PK_Projekt")
            Me.columnNazev_projektu = MyBase.Columns("Nazev_projektu")
            Me.columnDatum_Vytvoreni = MyBase.Columns("Datum_Vytvoreni")
            Me.columnMustr = MyBase.Columns("Mustr")
            Me.columnVypocet_Q = MyBase.Columns("Vypocet_Q")
            Me.columnVypocet_U = MyBase.Columns("Vypocet_U")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPK_Projekt = New Global.System.Data.DataColumn("PK_Projekt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPK_Projekt)
            Me.columnNazev_projektu = New Global.System.Data.DataColumn("Nazev_projektu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNazev_projektu)
            Me.columnDatum_Vytvoreni = New Global.System.Data.DataColumn("Datum_Vytvoreni", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatum_Vytvoreni)
            Me.columnMustr = New Global.System.Data.DataColumn("Mustr", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMustr)
            Me.columnVypocet_Q = New Global.System.Data.DataColumn("Vypocet_Q", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVypocet_Q)
            Me.columnVypocet_U = New Global.System.Data.DataColumn("Vypocet_U", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVypocet_U)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPK_Projekt}, true))
            Me.columnPK_Projekt.AutoIncrement = true
            Me.columnPK_Projekt.AutoIncrementSeed = -1
            Me.columnPK_Projekt.AutoIncrementStep = -1
            Me.columnPK_Projekt.AllowDBNull = false
            Me.columnPK_Projekt.Unique = true
            Me.columnNazev_projektu.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProjektRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProjektRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Projekt_EkonomikaDataTable
        Inherits Global.System.Data.TypedTableBase(Of Projekt_EkonomikaRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Projekt_Ekonomika"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pk_EkonomikaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPk_Ekonomika
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Fk_ProjektColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFk_Projekt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Cena_TeplaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCena_Tepla
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Cena_Tepla_MJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCena_Tepla_MJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UcinnostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUcinnost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Rocni_Rust_TeplaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRocni_Rust_Tepla
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ZivotnostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZivotnost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Plocha_StrechyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlocha_Strechy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property t_intVzduchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnt_intVzduch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property t_extColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnt_ext
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Delka_Otop_ObdobiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelka_Otop_Obdobi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CenaIzolaceStrechyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCenaIzolaceStrechy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SoucHodnotaNakladuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoucHodnotaNakladu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dummyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndummy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InfoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInfo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nadmVyskaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnadmVyska
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property temColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LokalitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLokalita
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OblastColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOblast
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ExterierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExterier
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VytapeniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVytapeni
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RhTridaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRhTrida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RhIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRhInt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Te_nColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTe_n
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Ti_nColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTi_n
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TypZeminaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypZemina
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LambdaZeminaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLambdaZemina
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property cRoZeminaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncRoZemina
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CelkWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCelkW
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ObvodKceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnObvodKce
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property T_Prum_AnualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnT_Prum_Anual
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property T_Amp_AnualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnT_Amp_Anual
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InflaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInflace
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Projekt_VrstvyDataTable
        Inherits Global.System.Data.TypedTableBase(Of Projekt_VrstvyRow)
        
        Private columnPk_Projekt_Vrstvy As Global.System.Data.DataColumn
        
        Private columnFk_projekt As Global.System.Data.DataColumn
        
        Private columnCislo_Vrstvy As Global.System.Data.DataColumn
        
        Private columnFk_Material As Global.System.Data.DataColumn
        
        Private columnMaterial_Vrstvy As Global.System.Data.DataColumn
        
        Private columnTloustka_Vrstvy As Global.System.Data.DataColumn
        
        Private columnSouc_Tepelne_Vodivosti As Global.System.Data.DataColumn
        
        Private columnFak_Dif_Odporu As Global.System.Data.DataColumn
        
        Private columnSd As Global.System.Data.DataColumn
        
        Private columned As Global.System.Data.DataColumn
        
        Private columneh As Global.System.Data.DataColumn
        
        Private columnVlhkost As Global.System.Data.DataColumn
        
        Private columnHustota As Global.System.Data.DataColumn
        
        Private columnCena_Izolace As Global.System.Data.DataColumn
        
        Private columnKr_Roztec As Global.System.Data.DataColumn
        
        Private columnKr_Sirka_Jedne As Global.System.Data.DataColumn
        
        Private columnKr_LDreva As Global.System.Data.DataColumn
        
        Private columnKr_MDreva As Global.System.Data.DataColumn
        
        Private columnKr_VlhkostDreva As Global.System.Data.DataColumn
        
        Private columnKr_Hustota_Dreva As Global.System.Data.DataColumn
        
        Private columnKr_Vyska As Global.System.Data.DataColumn
        
        Private columnKr_Typ_Izolace As Global.System.Data.DataColumn
        
        Private columnKr_LIzolace As Global.System.Data.DataColumn
        
        Private columnKr_MIzolace As Global.System.Data.DataColumn
        
        Private columnKr_Tloustka_Izolace As Global.System.Data.DataColumn
        
        Private columnKr_Mezera As Global.System.Data.DataColumn
        
        Private columnKr_Parobrzda As Global.System.Data.DataColumn
        
        Private columnKr_Sd_Parobrzda As Global.System.Data.DataColumn
        
        Private columnKr_Cena_Izolace As Global.System.Data.DataColumn
        
        Private columnLat_LDreva As Global.System.Data.DataColumn
        
        Private columnLat_MDreva As Global.System.Data.DataColumn
        
        Private columnLat_VlhkostDreva As Global.System.Data.DataColumn
        
        Private columnLat_Hustota_Dreva As Global.System.Data.DataColumn
        
        Private columnLat_Roztec As Global.System.Data.DataColumn
        
        Private columnLat_Sirka_Jedne As Global.System.Data.DataColumn
        
        Private columnLat_LIzolace As Global.System.Data.DataColumn
        
        Private columnLat_MIzolace As Global.System.Data.DataColumn
        
        Private columnLat_Typ_Izolace As Global.System.Data.DataColumn
        
        Private columnLat_Tloustka_Izolace As Global.System.Data.DataColumn
        
        Private columnLat_Cena_Izolace As Global.System.Data.DataColumn
        
        Private columnUserDef1 As Global.System.Data.DataColumn
        
        Private columnUserDef2 As Global.System.Data.DataColumn
        
        Private columnCena As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Projekt_Vrstvy"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pk_Projekt_VrstvyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPk_Projekt_Vrstvy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Fk_projektColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFk_projekt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Cislo_VrstvyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCislo_Vrstvy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Fk_MaterialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFk_Material
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Material_VrstvyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaterial_Vrstvy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Tloustka_VrstvyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTloustka_Vrstvy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Souc_Tepelne_VodivostiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSouc_Tepelne_Vodivosti
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Fak_Dif_OdporuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFak_Dif_Odporu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property edColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columned
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VlhkostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVlhkost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HustotaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHustota
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Cena_IzolaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCena_Izolace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_RoztecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_Roztec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_Sirka_JedneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_Sirka_Jedne
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_LDrevaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_LDreva
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_MDrevaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_MDreva
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_VlhkostDrevaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_VlhkostDreva
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_Hustota_DrevaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_Hustota_Dreva
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_VyskaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_Vyska
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_Typ_IzolaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_Typ_Izolace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_LIzolaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_LIzolace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_MIzolaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_MIzolace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_Tloustka_IzolaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_Tloustka_Izolace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_MezeraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_Mezera
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_ParobrzdaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_Parobrzda
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_Sd_ParobrzdaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_Sd_Parobrzda
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Kr_Cena_IzolaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKr_Cena_Izolace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Lat_LDrevaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLat_LDreva
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Lat_MDrevaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLat_MDreva
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Lat_VlhkostDrevaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLat_VlhkostDreva
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Lat_Hustota_DrevaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLat_Hustota_Dreva
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Lat_RoztecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLat_Roztec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Lat_Sirka_JedneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLat_Sirka_Jedne
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Lat_LIzolaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLat_LIzolace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Lat_MIzolaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLat_MIzolace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Lat_Typ_IzolaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLat_Typ_Izolace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Lat_Tloustka_IzolaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLat_Tloustka_Izolace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Lat_Cena_IzolaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLat_Cena_Izolace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UserDef1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserDef1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UserDef2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserDef2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CenaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCena
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Projekt_VrstvyRowChanging As Projekt_VrstvyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Projekt_VrstvyRowChanged As Projekt_VrstvyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Projekt_VrstvyRowDeleting As Projekt_VrstvyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Projekt_VrstvyRowDeleted As Projekt_VrstvyRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Projekt_VrstvyDataTable = CType(MyBase.Clone,Projekt_VrstvyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Projekt_VrstvyDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPk_Projekt_Vrstvy = MyBase.Columns("Pk_Projekt_Vrstvy")
            Me.columnFk_projekt = MyBase.Columns("Fk_projekt")
            Me.columnCislo_Vrstvy = MyBase.Columns("Cislo_Vrstvy")
            Me.columnFk_Material = MyBase.Columns("Fk_Material")
            Me.columnMaterial_Vrstvy = MyBase.Columns("Material_Vrstvy")
            Me.columnTloustka_Vrstvy = MyBase.Columns("Tloustka_Vrstvy")
            Me.columnSouc_Tepelne_Vodivosti = MyBase.Columns("Souc_Tepelne_Vodivosti")
            Me.columnFak_Dif_Odporu = MyBase.Columns("Fak_Dif_Odporu")
            Me.columnSd = MyBase.Columns("Sd")
            Me.columned = MyBase.Columns("ed")
            Me.columneh = MyBase.Columns("eh")
            Me.columnVlhkost = MyBase.Columns("Vlhkost")
            Me.columnHustota = MyBase.Columns("Hustota")
            Me.columnCena_Izolace = MyBase.Columns("Cena_Izolace")
            Me.columnKr_Roztec = MyBase.Columns("Kr_Roztec")
            Me.columnKr_Sirka_Jedne = MyBase.Columns("Kr_Sirka_Jedne")
            Me.columnKr_LDreva = MyBase.Columns("Kr_LDreva")
            Me.columnKr_MDreva = MyBase.Columns("Kr_MDreva")
            Me.columnKr_VlhkostDreva = MyBase.Columns("Kr_VlhkostDreva")
            Me.columnKr_Hustota_Dreva = MyBase.Columns("Kr_Hustota_Dreva")
            Me.columnKr_Vyska = MyBase.Columns("Kr_Vyska")
            Me.columnKr_Typ_Izolace = MyBase.Columns("Kr_Typ_Izolace")
            Me.columnKr_LIzolace = MyBase.Columns("Kr_LIzolace")
            Me.columnKr_MIzolace = MyBase.Columns("Kr_MIzolace")
            Me.columnKr_Tloustka_Izolace = MyBase.Columns("Kr_Tloustka_Izolace")
            Me.columnKr_Mezera = MyBase.Columns("Kr_Mezera")
            Me.columnKr_Parobrzda = MyBase.Columns("Kr_Parobrzda")
            Me.columnKr_Sd_Parobrzda = MyBase.Columns("Kr_Sd_Parobrzda")
            Me.columnKr_Cena_Izolace = MyBase.Columns("Kr_Cena_Izolace")
            Me.columnLat_LDreva = MyBase.Columns("Lat_LDreva")
            Me.columnLat_MDreva = MyBase.Columns("Lat_MDreva")
            Me.columnLat_VlhkostDreva = MyBase.Columns("Lat_VlhkostDreva")
            Me.columnLat_Hustota_Dreva = MyBase.Columns("Lat_Hustota_Dreva")
            Me.columnLat_Roztec = MyBase.Columns("Lat_Roztec")
            Me.columnLat_Sirka_Jedne = MyBase.Columns("Lat_Sirka_Jedne")
            Me.columnLat_LIzolace = MyBase.Columns("Lat_LIzolace")
            Me.columnLat_MIzolace = MyBase.Columns("Lat_MIzolace")
            Me.columnLat_Typ_Izolace = MyBase.Columns("Lat_Typ_Izolace")
            Me.columnLat_Tloustka_Izolace = MyBase.Columns("Lat_Tloustka_Izolace")
            Me.columnLat_Cena_Izolace = MyBase.Columns("Lat_Cena_Izolace")
            Me.columnUserDef1 = MyBase.Columns("UserDef1")
            Me.columnUserDef2 = MyBase.Columns("UserDef2")
            Me.columnCena = MyBase.Columns("Cena")
        End Sub
    End Class
    
End Class
