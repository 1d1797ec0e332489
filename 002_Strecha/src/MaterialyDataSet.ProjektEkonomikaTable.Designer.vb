Option Strict Off
Option Explicit On

Partial Public Class MaterialyDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Projekt_EkonomikaDataTable
        Inherits Global.System.Data.TypedTableBase(Of Projekt_EkonomikaRow)
        
        Private columnPk_Ekonomika As Global.System.Data.DataColumn
        
        Private columnFk_Projekt As Global.System.Data.DataColumn
        
        Private columnCena_Tepla As Global.System.Data.DataColumn
        
        Private columnCena_Tepla_MJ As Global.System.Data.DataColumn
        
        Private columnUcinnost As Global.System.Data.DataColumn
        
        Private columnRocni_Rust_Tepla As Global.System.Data.DataColumn
        
        Private columnZivotnost As Global.System.Data.DataColumn
        
        Private columnPlocha_Strechy As Global.System.Data.DataColumn
        
        Private columnt_intVzduch As Global.System.Data.DataColumn
        
        Private columnt_ext As Global.System.Data.DataColumn
        
        Private columnDelka_Otop_Obdobi As Global.System.Data.DataColumn
        
        Private columnCenaIzolaceStrechy As Global.System.Data.DataColumn
        
        Private columnSoucHodnotaNakladu As Global.System.Data.DataColumn
        
        Private columndummy As Global.System.Data.DataColumn
        
        Private columnInfo As Global.System.Data.DataColumn
        
        Private columnnadmVyska As Global.System.Data.DataColumn
        
        Private columntem As Global.System.Data.DataColumn
        
        Private columnLokalita As Global.System.Data.DataColumn
        
        Private columnOblast As Global.System.Data.DataColumn
        
        Private columnExterier As Global.System.Data.DataColumn
        
        Private columnVytapeni As Global.System.Data.DataColumn
        
        Private columnRhTrida As Global.System.Data.DataColumn
        
        Private columnRhInt As Global.System.Data.DataColumn
        
        Private columnTe_n As Global.System.Data.DataColumn
        
        Private columnTi_n As Global.System.Data.DataColumn
        
        Private columnTypZemina As Global.System.Data.DataColumn
        
        Private columnLambdaZemina As Global.System.Data.DataColumn
        
        Private columncRoZemina As Global.System.Data.DataColumn
        
        Private columnCelkW As Global.System.Data.DataColumn
        
        Private columnObvodKce As Global.System.Data.DataColumn
        
        Private columnT_Prum_Anual As Global.System.Data.DataColumn
        
        Private columnT_Amp_Anual As Global.System.Data.DataColumn
        
        Private columnInflace As Global.System.Data.DataColumn
        
        Private columnUrok As Global.System.Data.DataColumn
        
        Private columnUver As Global.System.Data.DataColumn
        
        Private columnDoba_splatnosti_uveru As Global.System.Data.DataColumn
        
        Private columnUdrzba As Global.System.Data.DataColumn
        
        Private columnDiskont As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UrokColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUrok
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UverColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUver
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Doba_splatnosti_uveruColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoba_splatnosti_uveru
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UdrzbaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUdrzba
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DiskontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiskont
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Projekt_EkonomikaRow
            Get
                Return CType(Me.Rows(index),Projekt_EkonomikaRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Projekt_EkonomikaRowChanging As Projekt_EkonomikaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Projekt_EkonomikaRowChanged As Projekt_EkonomikaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Projekt_EkonomikaRowDeleting As Projekt_EkonomikaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Projekt_EkonomikaRowDeleted As Projekt_EkonomikaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddProjekt_EkonomikaRow(ByVal row As Projekt_EkonomikaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddProjekt_EkonomikaRow( _
                    ByVal Fk_Projekt As Double,  _
                    ByVal Cena_Tepla As Double,  _
                    ByVal Cena_Tepla_MJ As Double,  _
                    ByVal Ucinnost As String,  _
                    ByVal Rocni_Rust_Tepla As Double,  _
                    ByVal Zivotnost As Double,  _
                    ByVal Plocha_Strechy As Double,  _
                    ByVal t_intVzduch As Single,  _
                    ByVal t_ext As Single,  _
                    ByVal Delka_Otop_Obdobi As Single,  _
                    ByVal CenaIzolaceStrechy As Single,  _
                    ByVal SoucHodnotaNakladu As Single,  _
                    ByVal dummy As Double,  _
                    ByVal Info As String,  _
                    ByVal nadmVyska As Integer,  _
                    ByVal tem As String,  _
                    ByVal Lokalita As String,  _
                    ByVal Oblast As Short,  _
                    ByVal Exterier As String,  _
                    ByVal Vytapeni As String,  _
                    ByVal RhTrida As String,  _
                    ByVal RhInt As String,  _
                    ByVal Te_n As String,  _
                    ByVal Ti_n As String,  _
                    ByVal TypZemina As String,  _
                    ByVal LambdaZemina As String,  _
                    ByVal cRoZemina As String,  _
                    ByVal CelkW As String,  _
                    ByVal ObvodKce As String,  _
                    ByVal T_Prum_Anual As String,  _
                    ByVal T_Amp_Anual As String,  _
                    ByVal Inflace As Single,  _
                    ByVal Urok As Single,  _
                    ByVal Uver As Double,  _
                    ByVal Doba_splatnosti_uveru As Single,  _
                    ByVal Udrzba As Single,  _
                    ByVal Diskont As Single) As Projekt_EkonomikaRow
            Dim rowProjekt_EkonomikaRow As Projekt_EkonomikaRow = CType(Me.NewRow,Projekt_EkonomikaRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Fk_Projekt, Cena_Tepla, Cena_Tepla_MJ, Ucinnost, Rocni_Rust_Tepla, Zivotnost, Plocha_Strechy, t_intVzduch, t_ext, Delka_Otop_Obdobi, CenaIzolaceStrechy, SoucHodnotaNakladu, dummy, Info, nadmVyska, tem, Lokalita, Oblast, Exterier, Vytapeni, RhTrida, RhInt, Te_n, Ti_n, TypZemina, LambdaZemina, cRoZemina, CelkW, ObvodKce, T_Prum_Anual, T_Amp_Anual, Inflace, Urok, Uver, Doba_splatnosti_uveru, Udrzba, Diskont}
            rowProjekt_EkonomikaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowProjekt_EkonomikaRow)
            Return rowProjekt_EkonomikaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByPk_Ekonomika(ByVal Pk_Ekonomika As Integer) As Projekt_EkonomikaRow
            Return CType(Me.Rows.Find(New Object() {Pk_Ekonomika}),Projekt_EkonomikaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Projekt_EkonomikaDataTable = CType(MyBase.Clone,Projekt_EkonomikaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Projekt_EkonomikaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPk_Ekonomika = MyBase.Columns("Pk_Ekonomika")
            Me.columnFk_Projekt = MyBase.Columns("Fk_Projekt")
            Me.columnCena_Tepla = MyBase.Columns("Cena_Tepla")
            Me.columnCena_Tepla_MJ = MyBase.Columns("Cena_Tepla_MJ")
            Me.columnUcinnost = MyBase.Columns("Ucinnost")
            Me.columnRocni_Rust_Tepla = MyBase.Columns("Rocni_Rust_Tepla")
            Me.columnZivotnost = MyBase.Columns("Zivotnost")
            Me.columnPlocha_Strechy = MyBase.Columns("Plocha_Strechy")
            Me.columnt_intVzduch = MyBase.Columns("t_intVzduch")
            Me.columnt_ext = MyBase.Columns("t_ext")
            Me.columnDelka_Otop_Obdobi = MyBase.Columns("Delka_Otop_Obdobi")
            Me.columnCenaIzolaceStrechy = MyBase.Columns("CenaIzolaceStrechy")
            Me.columnSoucHodnotaNakladu = MyBase.Columns("SoucHodnotaNakladu")
            Me.columndummy = MyBase.Columns("dummy")
            Me.columnInfo = MyBase.Columns("Info")
            Me.columnnadmVyska = MyBase.Columns("nadmVyska")
            Me.columntem = MyBase.Columns("tem")
            Me.columnLokalita = MyBase.Columns("Lokalita")
            Me.columnOblast = MyBase.Columns("Oblast")
            Me.columnExterier = MyBase.Columns("Exterier")
            Me.columnVytapeni = MyBase.Columns("Vytapeni")
            Me.columnRhTrida = MyBase.Columns("RhTrida")
            Me.columnRhInt = MyBase.Columns("RhInt")
            Me.columnTe_n = MyBase.Columns("Te_n")
            Me.columnTi_n = MyBase.Columns("Ti_n")
            Me.columnTypZemina = MyBase.Columns("TypZemina")
            Me.columnLambdaZemina = MyBase.Columns("LambdaZemina")
            Me.columncRoZemina = MyBase.Columns("cRoZemina")
            Me.columnCelkW = MyBase.Columns("CelkW")
            Me.columnObvodKce = MyBase.Columns("ObvodKce")
            Me.columnT_Prum_Anual = MyBase.Columns("T_Prum_Anual")
            Me.columnT_Amp_Anual = MyBase.Columns("T_Amp_Anual")
            Me.columnInflace = MyBase.Columns("Inflace")
            Me.columnUrok = MyBase.Columns("Urok")
            Me.columnUver = MyBase.Columns("Uver")
            Me.columnDoba_splatnosti_uveru = MyBase.Columns("Doba_splatnosti_uveru")
            Me.columnUdrzba = MyBase.Columns("Udrzba")
            Me.columnDiskont = MyBase.Columns("Diskont")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPk_Ekonomika = New Global.System.Data.DataColumn("Pk_Ekonomika", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPk_Ekonomika)
            Me.columnFk_Projekt = New Global.System.Data.DataColumn("Fk_Projekt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFk_Projekt)
            Me.columnCena_Tepla = New Global.System.Data.DataColumn("Cena_Tepla", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCena_Tepla)
            Me.columnCena_Tepla_MJ = New Global.System.Data.DataColumn("Cena_Tepla_MJ", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCena_Tepla_MJ)
            Me.columnUcinnost = New Global.System.Data.DataColumn("Ucinnost", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUcinnost)
            Me.columnRocni_Rust_Tepla = New Global.System.Data.DataColumn("Rocni_Rust_Tepla", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRocni_Rust_Tepla)
            Me.columnZivotnost = New Global.System.Data.DataColumn("Zivotnost", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZivotnost)
            Me.columnPlocha_Strechy = New Global.System.Data.DataColumn("Plocha_Strechy", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlocha_Strechy)
            Me.columnt_intVzduch = New Global.System.Data.DataColumn("t_intVzduch", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt_intVzduch)
            Me.columnt_ext = New Global.System.Data.DataColumn("t_ext", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt_ext)
            Me.columnDelka_Otop_Obdobi = New Global.System.Data.DataColumn("Delka_Otop_Obdobi", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelka_Otop_Obdobi)
            Me.columnCenaIzolaceStrechy = New Global.System.Data.DataColumn("CenaIzolaceStrechy", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCenaIzolaceStrechy)
            Me.columnSoucHodnotaNakladu = New Global.System.Data.DataColumn("SoucHodnotaNakladu", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoucHodnotaNakladu)
            Me.columndummy = New Global.System.Data.DataColumn("dummy", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndummy)
            Me.columnInfo = New Global.System.Data.DataColumn("Info", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInfo)
            Me.columnnadmVyska = New Global.System.Data.DataColumn("nadmVyska", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnadmVyska)
            Me.columntem = New Global.System.Data.DataColumn("tem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntem)
            Me.columnLokalita = New Global.System.Data.DataColumn("Lokalita", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLokalita)
            Me.columnOblast = New Global.System.Data.DataColumn("Oblast", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOblast)
            Me.columnExterier = New Global.System.Data.DataColumn("Exterier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExterier)
            Me.columnVytapeni = New Global.System.Data.DataColumn("Vytapeni", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVytapeni)
            Me.columnRhTrida = New Global.System.Data.DataColumn("RhTrida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRhTrida)
            Me.columnRhInt = New Global.System.Data.DataColumn("RhInt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRhInt)
            Me.columnTe_n = New Global.System.Data.DataColumn("Te_n", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTe_n)
            Me.columnTi_n = New Global.System.Data.DataColumn("Ti_n", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTi_n)
            Me.columnTypZemina = New Global.System.Data.DataColumn("TypZemina", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypZemina)
            Me.columnLambdaZemina = New Global.System.Data.DataColumn("LambdaZemina", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLambdaZemina)
            Me.columncRoZemina = New Global.System.Data.DataColumn("cRoZemina", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncRoZemina)
            Me.columnCelkW = New Global.System.Data.DataColumn("CelkW", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCelkW)
            Me.columnObvodKce = New Global.System.Data.DataColumn("ObvodKce", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnObvodKce)
            Me.columnT_Prum_Anual = New Global.System.Data.DataColumn("T_Prum_Anual", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_Prum_Anual)
            Me.columnT_Amp_Anual = New Global.System.Data.DataColumn("T_Amp_Anual", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT_Amp_Anual)
            Me.columnInflace = New Global.System.Data.DataColumn("Inflace", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInflace)
            Me.columnUrok = New Global.System.Data.DataColumn("Urok", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUrok)
            Me.columnUver = New Global.System.Data.DataColumn("Uver", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUver)
            Me.columnDoba_splatnosti_uveru = New Global.System.Data.DataColumn("Doba_splatnosti_uveru", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoba_splatnosti_uveru)
            Me.columnUdrzba = New Global.System.Data.DataColumn("Udrzba", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUdrzba)
            Me.columnDiskont = New Global.System.Data.DataColumn("Diskont", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiskont)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPk_Ekonomika}, true))
            Me.columnPk_Ekonomika.AutoIncrement = true
            Me.columnPk_Ekonomika.AutoIncrementSeed = -1
            Me.columnPk_Ekonomika.AutoIncrementStep = -1
            Me.columnPk_Ekonomika.AllowDBNull = false
            Me.columnPk_Ekonomika.Unique = true
            Me.columnUcinnost.MaxLength = 50
            Me.columnInfo.MaxLength = 536870910
            Me.columntem.MaxLength = 50
            Me.columnLokalita.MaxLength = 50
            Me.columnExterier.MaxLength = 100
            Me.columnVytapeni.MaxLength = 50
            Me.columnRhTrida.MaxLength = 50
            Me.columnRhInt.MaxLength = 50
            Me.columnTe_n.MaxLength = 50
            Me.columnTi_n.MaxLength = 50
            Me.columnTypZemina.MaxLength = 50
            Me.columnLambdaZemina.MaxLength = 50
            Me.columncRoZemina.MaxLength = 50
            Me.columnCelkW.MaxLength = 50
            Me.columnObvodKce.MaxLength = 50
            Me.columnT_Prum_Anual.MaxLength = 50
            Me.columnT_Amp_Anual.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewProjekt_EkonomikaRow() As Projekt_EkonomikaRow
            Return CType(Me.NewRow,Projekt_EkonomikaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Projekt_EkonomikaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Projekt_EkonomikaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Projekt_EkonomikaRowChanged(Me, New Projekt_EkonomikaRowChangeEvent(CType(e.Row,Projekt_EkonomikaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Projekt_EkonomikaRowChanging(Me, New Projekt_EkonomikaRowChangeEvent(CType(e.Row,Projekt_EkonomikaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Projekt_EkonomikaRowDeleted(Me, New Projekt_EkonomikaRowChangeEvent(CType(e.Row,Projekt_EkonomikaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Projekt_EkonomikaRowDeleting(Me, New Projekt_EkonomikaRowChangeEvent(CType(e.Row,Projekt_EkonomikaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveProjekt_EkonomikaRow(ByVal row As Projekt_EkonomikaRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As MaterialyDataSet = New MaterialyDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Projekt_EkonomikaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
