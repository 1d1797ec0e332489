Partial Public Class dsMain
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Projekt_Vrstvy1DataTable
        Inherits Global.System.Data.TypedTableBase(Of Projekt_Vrstvy1Row)
        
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
        
        Private columnLat_Typ_Izolace As Global.System.Data.DataColumn
        
        Private columnLat_LIzolace As Global.System.Data.DataColumn
        
        Private columnLat_MIzolace As Global.System.Data.DataColumn
        
        Private columnLat_Tloustka_Izolace As Global.System.Data.DataColumn
        
        Private columnLat_Cena_Izolace As Global.System.Data.DataColumn
        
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
        Public ReadOnly Property Lat_Typ_IzolaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLat_Typ_Izolace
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Projekt_Vrstvy1Row
            Get
                Return CType(Me.Rows(index),Projekt_Vrstvy1Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Projekt_Vrstvy1RowChanging As Projekt_Vrstvy1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Projekt_Vrstvy1RowChanged As Projekt_Vrstvy1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Projekt_Vrstvy1RowDeleting As Projekt_Vrstvy1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Projekt_Vrstvy1RowDeleted As Projekt_Vrstvy1RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddProjekt_Vrstvy1Row(ByVal row As Projekt_Vrstvy1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddProjekt_Vrstvy1Row( _
                    ByVal Pk_Projekt_Vrstvy As Integer,  _
                    ByVal Fk_projekt As Integer,  _
                    ByVal Cislo_Vrstvy As Integer,  _
                    ByVal Fk_Material As Integer,  _
                    ByVal Material_Vrstvy As String,  _
                    ByVal Tloustka_Vrstvy As Double,  _
                    ByVal Souc_Tepelne_Vodivosti As Double,  _
                    ByVal Fak_Dif_Odporu As Double,  _
                    ByVal Sd As Double,  _
                    ByVal ed As Double,  _
                    ByVal eh As Double,  _
                    ByVal Vlhkost As Double,  _
                    ByVal Hustota As Double,  _
                    ByVal Cena_Izolace As String,  _
                    ByVal Kr_Roztec As Double,  _
                    ByVal Kr_Sirka_Jedne As Double,  _
                    ByVal Kr_LDreva As Double,  _
                    ByVal Kr_MDreva As Double,  _
                    ByVal Kr_VlhkostDreva As Double,  _
                    ByVal Kr_Hustota_Dreva As Double,  _
                    ByVal Kr_Vyska As Double,  _
                    ByVal Kr_Typ_Izolace As Double,  _
                    ByVal Kr_LIzolace As Double,  _
                    ByVal Kr_MIzolace As Double,  _
                    ByVal Kr_Tloustka_Izolace As Double,  _
                    ByVal Kr_Mezera As Double,  _
                    ByVal Kr_Parobrzda As Double,  _
                    ByVal Kr_Sd_Parobrzda As Double,  _
                    ByVal Kr_Cena_Izolace As Double,  _
                    ByVal Lat_LDreva As Double,  _
                    ByVal Lat_MDreva As Double,  _
                    ByVal Lat_VlhkostDreva As Double,  _
                    ByVal Lat_Hustota_Dreva As Double,  _
                    ByVal Lat_Roztec As Double,  _
                    ByVal Lat_Sirka_Jedne As Double,  _
                    ByVal Lat_Typ_Izolace As Integer,  _
                    ByVal Lat_LIzolace As Double,  _
                    ByVal Lat_MIzolace As Double,  _
                    ByVal Lat_Tloustka_Izolace As Double,  _
                    ByVal Lat_Cena_Izolace As Double) As Projekt_Vrstvy1Row
            Dim rowProjekt_Vrstvy1Row As Projekt_Vrstvy1Row = CType(Me.NewRow,Projekt_Vrstvy1Row)
            Dim columnValuesArray() As Object = New Object() {Pk_Projekt_Vrstvy, Fk_projekt, Cislo_Vrstvy, Fk_Material, Material_Vrstvy, Tloustka_Vrstvy, Souc_Tepelne_Vodivosti, Fak_Dif_Odporu, Sd, ed, eh, Vlhkost, Hustota, Cena_Izolace, Kr_Roztec, Kr_Sirka_Jedne, Kr_LDreva, Kr_MDreva, Kr_VlhkostDreva, Kr_Hustota_Dreva, Kr_Vyska, Kr_Typ_Izolace, Kr_LIzolace, Kr_MIzolace, Kr_Tloustka_Izolace, Kr_Mezera, Kr_Parobrzda, Kr_Sd_Parobrzda, Kr_Cena_Izolace, Lat_LDreva, Lat_MDreva, Lat_VlhkostDreva, Lat_Hustota_Dreva, Lat_Roztec, Lat_Sirka_Jedne, Lat_Typ_Izolace, Lat_LIzolace, Lat_MIzolace, Lat_Tloustka_Izolace, Lat_Cena_Izolace}
            rowProjekt_Vrstvy1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowProjekt_Vrstvy1Row)
            Return rowProjekt_Vrstvy1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Projekt_Vrstvy1DataTable = CType(MyBase.Clone,Projekt_Vrstvy1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Projekt_Vrstvy1DataTable()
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
            Me.columnLat_Typ_Izolace = MyBase.Columns("Lat_Typ_Izolace")
            Me.columnLat_LIzolace = MyBase.Columns("Lat_LIzolace")
            Me.columnLat_MIzolace = MyBase.Columns("Lat_MIzolace")
            Me.columnLat_Tloustka_Izolace = MyBase.Columns("Lat_Tloustka_Izolace")
            Me.columnLat_Cena_Izolace = MyBase.Columns("Lat_Cena_Izolace")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPk_Projekt_Vrstvy = New Global.System.Data.DataColumn("Pk_Projekt_Vrstvy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPk_Projekt_Vrstvy)
            Me.columnFk_projekt = New Global.System.Data.DataColumn("Fk_projekt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFk_projekt)
            Me.columnCislo_Vrstvy = New Global.System.Data.DataColumn("Cislo_Vrstvy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCislo_Vrstvy)
            Me.columnFk_Material = New Global.System.Data.DataColumn("Fk_Material", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFk_Material)
            Me.columnMaterial_Vrstvy = New Global.System.Data.DataColumn("Material_Vrstvy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaterial_Vrstvy)
            Me.columnTloustka_Vrstvy = New Global.System.Data.DataColumn("Tloustka_Vrstvy", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTloustka_Vrstvy)
            Me.columnSouc_Tepelne_Vodivosti = New Global.System.Data.DataColumn("Souc_Tepelne_Vodivosti", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSouc_Tepelne_Vodivosti)
            Me.columnFak_Dif_Odporu = New Global.System.Data.DataColumn("Fak_Dif_Odporu", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFak_Dif_Odporu)
            Me.columnSd = New Global.System.Data.DataColumn("Sd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSd)
            Me.columned = New Global.System.Data.DataColumn("ed", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columned)
            Me.columneh = New Global.System.Data.DataColumn("eh", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneh)
            Me.columnVlhkost = New Global.System.Data.DataColumn("Vlhkost", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVlhkost)
            Me.columnHustota = New Global.System.Data.DataColumn("Hustota", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHustota)
            Me.columnCena_Izolace = New Global.System.Data.DataColumn("Cena_Izolace", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCena_Izolace)
            Me.columnKr_Roztec = New Global.System.Data.DataColumn("Kr_Roztec", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_Roztec)
            Me.columnKr_Sirka_Jedne = New Global.System.Data.DataColumn("Kr_Sirka_Jedne", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_Sirka_Jedne)
            Me.columnKr_LDreva = New Global.System.Data.DataColumn("Kr_LDreva", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_LDreva)
            Me.columnKr_MDreva = New Global.System.Data.DataColumn("Kr_MDreva", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_MDreva)
            Me.columnKr_VlhkostDreva = New Global.System.Data.DataColumn("Kr_VlhkostDreva", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_VlhkostDreva)
            Me.columnKr_Hustota_Dreva = New Global.System.Data.DataColumn("Kr_Hustota_Dreva", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_Hustota_Dreva)
            Me.columnKr_Vyska = New Global.System.Data.DataColumn("Kr_Vyska", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_Vyska)
            Me.columnKr_Typ_Izolace = New Global.System.Data.DataColumn("Kr_Typ_Izolace", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_Typ_Izolace)
            Me.columnKr_LIzolace = New Global.System.Data.DataColumn("Kr_LIzolace", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_LIzolace)
            Me.columnKr_MIzolace = New Global.System.Data.DataColumn("Kr_MIzolace", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_MIzolace)
            Me.columnKr_Tloustka_Izolace = New Global.System.Data.DataColumn("Kr_Tloustka_Izolace", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_Tloustka_Izolace)
            Me.columnKr_Mezera = New Global.System.Data.DataColumn("Kr_Mezera", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_Mezera)
            Me.columnKr_Parobrzda = New Global.System.Data.DataColumn("Kr_Parobrzda", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_Parobrzda)
            Me.columnKr_Sd_Parobrzda = New Global.System.Data.DataColumn("Kr_Sd_Parobrzda", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_Sd_Parobrzda)
            Me.columnKr_Cena_Izolace = New Global.System.Data.DataColumn("Kr_Cena_Izolace", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKr_Cena_Izolace)
            Me.columnLat_LDreva = New Global.System.Data.DataColumn("Lat_LDreva", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLat_LDreva)
            Me.columnLat_MDreva = New Global.System.Data.DataColumn("Lat_MDreva", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLat_MDreva)
            Me.columnLat_VlhkostDreva = New Global.System.Data.DataColumn("Lat_VlhkostDreva", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLat_VlhkostDreva)
            Me.columnLat_Hustota_Dreva = New Global.System.Data.DataColumn("Lat_Hustota_Dreva", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLat_Hustota_Dreva)
            Me.columnLat_Roztec = New Global.System.Data.DataColumn("Lat_Roztec", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLat_Roztec)
            Me.columnLat_Sirka_Jedne = New Global.System.Data.DataColumn("Lat_Sirka_Jedne", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLat_Sirka_Jedne)
            Me.columnLat_Typ_Izolace = New Global.System.Data.DataColumn("Lat_Typ_Izolace", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLat_Typ_Izolace)
            Me.columnLat_LIzolace = New Global.System.Data.DataColumn("Lat_LIzolace", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLat_LIzolace)
            Me.columnLat_MIzolace = New Global.System.Data.DataColumn("Lat_MIzolace", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLat_MIzolace)
            Me.columnLat_Tloustka_Izolace = New Global.System.Data.DataColumn("Lat_Tloustka_Izolace", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLat_Tloustka_Izolace)
            Me.columnLat_Cena_Izolace = New Global.System.Data.DataColumn("Lat_Cena_Izolace", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLat_Cena_Izolace)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewProjekt_Vrstvy1Row() As Projekt_Vrstvy1Row
            Return CType(Me.NewRow,Projekt_Vrstvy1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Projekt_Vrstvy1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Projekt_Vrstvy1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Projekt_Vrstvy1RowChangedEvent) Is Nothing) Then
                RaiseEvent Projekt_Vrstvy1RowChanged(Me, New Projekt_Vrstvy1RowChangeEvent(CType(e.Row,Projekt_Vrstvy1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Projekt_Vrstvy1RowChangingEvent) Is Nothing) Then
                RaiseEvent Projekt_Vrstvy1RowChanging(Me, New Projekt_Vrstvy1RowChangeEvent(CType(e.Row,Projekt_Vrstvy1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Projekt_Vrstvy1RowDeletedEvent) Is Nothing) Then
                RaiseEvent Projekt_Vrstvy1RowDeleted(Me, New Projekt_Vrstvy1RowChangeEvent(CType(e.Row,Projekt_Vrstvy1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Projekt_Vrstvy1RowDeletingEvent) Is Nothing) Then
                RaiseEvent Projekt_Vrstvy1RowDeleting(Me, New Projekt_Vrstvy1RowChangeEvent(CType(e.Row,Projekt_Vrstvy1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveProjekt_Vrstvy1Row(ByVal row As Projekt_Vrstvy1Row)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
