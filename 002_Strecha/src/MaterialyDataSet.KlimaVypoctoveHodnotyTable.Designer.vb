Partial Public Class MaterialyDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Klima_VypoctoveHodnotyDataTable
        Inherits Global.System.Data.TypedTableBase(Of Klima_VypoctoveHodnotyRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Klima_VypoctoveHodnotyRowDeleting As Klima_VypoctoveHodnotyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Klima_VypoctoveHodnotyRowDeleted As Klima_VypoctoveHodnotyRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddKlima_VypoctoveHodnotyRow(ByVal row As Klima_VypoctoveHodnotyRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddKlima_VypoctoveHodnotyRow(ByVal t_ext As Double, ByVal t_int As Double, ByVal Rh_ext As Double, ByVal Rh_int As Double, ByVal Rse As Double, ByVal Rsi As Double, ByVal Fk_Klima_Header As Integer, ByVal Fk_Projekt As Integer) As Klima_VypoctoveHodnotyRow
            Dim rowKlima_VypoctoveHodnotyRow As Klima_VypoctoveHodnotyRow = CType(Me.NewRow,Klima_VypoctoveHodnotyRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, t_ext, t_int, Rh_ext, Rh_int, Rse, Rsi, Fk_Klima_Header, Fk_Projekt}
            rowKlima_VypoctoveHodnotyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowKlima_VypoctoveHodnotyRow)
            Return rowKlima_VypoctoveHodnotyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByPk_Klima_Vyp(ByVal Pk_Klima_Vyp As Integer) As Klima_VypoctoveHodnotyRow
            Return CType(Me.Rows.Find(New Object() {Pk_Klima_Vyp}),Klima_VypoctoveHodnotyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Klima_VypoctoveHodnotyDataTable = CType(MyBase.Clone,Klima_VypoctoveHodnotyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Klima_VypoctoveHodnotyDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPk_Klima_Vyp = MyBase.Columns("Pk_Klima_Vyp")
            Me.columnt_ext = MyBase.Columns("t_ext")
            Me.columnt_int = MyBase.Columns("t_int")
            Me.columnRh_ext = MyBase.Columns("Rh_ext")
            Me.columnRh_int = MyBase.Columns("Rh_int")
            Me.columnRse = MyBase.Columns("Rse")
            Me.columnRsi = MyBase.Columns("Rsi")
            Me.columnFk_Klima_Header = MyBase.Columns("Fk_Klima_Header")
            Me.columnFk_Projekt = MyBase.Columns("Fk_Projekt")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPk_Klima_Vyp = New Global.System.Data.DataColumn("Pk_Klima_Vyp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPk_Klima_Vyp)
            Me.columnt_ext = New Global.System.Data.DataColumn("t_ext", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt_ext)
            Me.columnt_int = New Global.System.Data.DataColumn("t_int", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt_int)
            Me.columnRh_ext = New Global.System.Data.DataColumn("Rh_ext", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRh_ext)
            Me.columnRh_int = New Global.System.Data.DataColumn("Rh_int", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRh_int)
            Me.columnRse = New Global.System.Data.DataColumn("Rse", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRse)
            Me.columnRsi = New Global.System.Data.DataColumn("Rsi", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsi)
            Me.columnFk_Klima_Header = New Global.System.Data.DataColumn("Fk_Klima_Header", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFk_Klima_Header)
            Me.columnFk_Projekt = New Global.System.Data.DataColumn("Fk_Projekt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFk_Projekt)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPk_Klima_Vyp}, true))
            Me.columnPk_Klima_Vyp.AutoIncrement = true
            Me.columnPk_Klima_Vyp.AutoIncrementSeed = -1
            Me.columnPk_Klima_Vyp.AutoIncrementStep = -1
            Me.columnPk_Klima_Vyp.AllowDBNull = false
            Me.columnPk_Klima_Vyp.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewKlima_VypoctoveHodnotyRow() As Klima_VypoctoveHodnotyRow
            Return CType(Me.NewRow,Klima_VypoctoveHodnotyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Klima_VypoctoveHodnotyRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Klima_VypoctoveHodnotyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Klima_VypoctoveHodnotyRowChanged(Me, New Klima_VypoctoveHodnotyRowChangeEvent(CType(e.Row,Klima_VypoctoveHodnotyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Klima_VypoctoveHodnotyRowChanging(Me, New Klima_VypoctoveHodnotyRowChangeEvent(CType(e.Row,Klima_VypoctoveHodnotyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Klima_VypoctoveHodnotyRowDeleted(Me, New Klima_VypoctoveHodnotyRowChangeEvent(CType(e.Row,Klima_VypoctoveHodnotyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Klima_VypoctoveHodnotyRowDeleting(Me, New Klima_VypoctoveHodnotyRowChangeEvent(CType(e.Row,Klima_VypoctoveHodnotyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveKlima_VypoctoveHodnotyRow(ByVal row As Klima_VypoctoveHodnotyRow)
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
            attribute2.FixedValue = "Klima_VypoctoveHodnotyDataTable"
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Klima13788DataTable
        Inherits Global.System.Data.TypedTableBase(Of Klima13788Row)
        
        Private columnPk_Klima As Global.System.Data.DataColumn
        
        Private columnMesic_Cislo As Global.System.Data.DataColumn
        
        Private columnMesic_Text As Global.System.Data.DataColumn
        
        Private columnt_ext As Global.System.Data.DataColumn
        
        Private columnt_int As Global.System.Data.DataColumn
        
        Private columnRh_ext As Global.System.Data.DataColumn
        
        Private columnRh_int As Global.System.Data.DataColumn
        
        Private columnRse As Global.System.Data.DataColumn
        
        Private columnRsi As Global.System.Data.DataColumn
        
        Private columnFk_Klima_Header As Global.System.Data.DataColumn
        
        Private columnFk_Projekt As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Klima13788"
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
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pk_KlimaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPk_Klima
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Mesic_CisloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMesic_Cislo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Mesic_TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMesic_Text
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
        Public ReadOnly Property t_intColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnt_int
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Rh_extColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRh_ext
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Rh_intColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRh_int
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RsiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRsi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Fk_Klima_HeaderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFk_Klima_Header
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Klima13788Row
            Get
                Return CType(Me.Rows(index),Klima13788Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Klima13788RowChanging As Klima13788RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Klima13788RowChanged As Klima13788RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Klima13788RowDeleting As Klima13788RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Klima13788RowDeleted As Klima13788RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddKlima13788Row(ByVal row As Klima13788Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddKlima13788Row(ByVal Mesic_Cislo As Integer, ByVal Mesic_Text As String, ByVal t_ext As Double, ByVal t_int As Double, ByVal Rh_ext As Double, ByVal Rh_int As Double, ByVal Rse As Double, ByVal Rsi As Double, ByVal Fk_Klima_Header As Integer, ByVal Fk_Projekt As Integer) As Klima13788Row
            Dim rowKlima13788Row As Klima13788Row = CType(Me.NewRow,Klima13788Row)
            Dim columnValuesArray() As Object = New Object() {Nothing, Mesic_Cislo, Mesic_Text, t_ext, t_int, Rh_ext, Rh_int, Rse, Rsi, Fk_Klima_Header, Fk_Projekt}
            rowKlima13788Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowKlima13788Row)
            Return rowKlima13788Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByPk_Klima(ByVal Pk_Klima As Integer) As Klima13788Row
            Return CType(Me.Rows.Find(New Object() {Pk_Klima}),Klima13788Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Klima13788DataTable = CType(MyBase.Clone,Klima13788DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Klima13788DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPk_Klima = MyBase.Columns("Pk_Klima")
            Me.columnMesic_Cislo = MyBase.Columns("Mesic_Cislo")
            Me.columnMesic_Text = MyBase.Columns("Mesic_Text")
            Me.columnt_ext = MyBase.Columns("t_ext")
            Me.columnt_int = MyBase.Columns("t_int")
            Me.columnRh_ext = MyBase.Columns("Rh_ext")
            Me.columnRh_int = MyBase.Columns("Rh_int")
            Me.columnRse = MyBase.Columns("Rse")
            Me.columnRsi = MyBase.Columns("Rsi")
            Me.columnFk_Klima_Header = MyBase.Columns("Fk_Klima_Header")
            Me.columnFk_Projekt = MyBase.Columns("Fk_Projekt")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPk_Klima = New Global.System.Data.DataColumn("Pk_Klima", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPk_Klima)
            Me.columnMesic_Cislo = New Global.System.Data.DataColumn("Mesic_Cislo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesic_Cislo)
            Me.columnMesic_Text = New Global.System.Data.DataColumn("Mesic_Text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesic_Text)
            Me.columnt_ext = New Global.System.Data.DataColumn("t_ext", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt_ext)
            Me.columnt_int = New Global.System.Data.DataColumn("t_int", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt_int)
            Me.columnRh_ext = New Global.System.Data.DataColumn("Rh_ext", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRh_ext)
            Me.columnRh_int = New Global.System.Data.DataColumn("Rh_int", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRh_int)
            Me.columnRse = New Global.System.Data.DataColumn("Rse", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRse)
            Me.columnRsi = New Global.System.Data.DataColumn("Rsi", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsi)
            Me.columnFk_Klima_Header = New Global.System.Data.DataColumn("Fk_Klima_Header", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFk_Klima_Header)
            Me.columnFk_Projekt = New Global.System.Data.DataColumn("Fk_Projekt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFk_Projekt)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPk_Klima}, true))
            Me.columnPk_Klima.AutoIncrement = true
            Me.columnPk_Klima.AutoIncrementSeed = -1
            Me.columnPk_Klima.AutoIncrementStep = -1
            Me.columnPk_Klima.AllowDBNull = false
            Me.columnPk_Klima.Unique = true
            Me.columnMesic_Text.MaxLength = 50
        End Sub
        
    End Class
    
End Class
