Option Strict Off
Option Explicit On

Partial Public Class MaterialyDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Klima_VypocetDataTable
        Inherits Global.System.Data.TypedTableBase(Of Klima_VypocetRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Dimenze3DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDimenze3D
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Je_SorpceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJe_Sorpce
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
        Public ReadOnly Property Teplota2DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeplota2D
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Teplota3DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeplota3D
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Bilance13788Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBilance13788
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Bilance730540Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBilance730540
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BilanceOkrajColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBilanceOkraj
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BilanceOkraj2DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBilanceOkraj2D
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Typ_KceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTyp_Kce
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Cyklus_LetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCyklus_Let
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BilanceOkraj3DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBilanceOkraj3D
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Klima_VypocetRow
            Get
                Return CType(Me.Rows(index),Klima_VypocetRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Klima_VypocetRowChanging As Klima_VypocetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Klima_VypocetRowChanged As Klima_VypocetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Klima_VypocetRowDeleting As Klima_VypocetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Klima_VypocetRowDeleted As Klima_VypocetRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddKlima_VypocetRow(ByVal row As Klima_VypocetRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddKlima_VypocetRow( _
                    ByVal Fk_Projekt As Integer,  _
                    ByVal Dimenze2D As Boolean,  _
                    ByVal Dimenze3D As Boolean,  _
                    ByVal Je_Sorpce As Boolean,  _
                    ByVal Rse As String,  _
                    ByVal Rsi As String,  _
                    ByVal Teplota2D As Boolean,  _
                    ByVal Teplota3D As Boolean,  _
                    ByVal Bilance13788 As Boolean,  _
                    ByVal Bilance730540 As Boolean,  _
                    ByVal BilanceOkraj As Boolean,  _
                    ByVal BilanceOkraj2D As Boolean,  _
                    ByVal Typ_Kce As Short,  _
                    ByVal Cyklus_Let As Integer,  _
                    ByVal BilanceOkraj3D As Boolean) As Klima_VypocetRow
            Dim rowKlima_VypocetRow As Klima_VypocetRow = CType(Me.NewRow,Klima_VypocetRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Fk_Projekt, Dimenze2D, Dimenze3D, Je_Sorpce, Rse, Rsi, Teplota2D, Teplota3D, Bilance13788, Bilance730540, BilanceOkraj, BilanceOkraj2D, Typ_Kce, Cyklus_Let, BilanceOkraj3D}
            rowKlima_VypocetRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowKlima_VypocetRow)
            Return rowKlima_VypocetRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByPk_Klima_Vypocet(ByVal Pk_Klima_Vypocet As Integer) As Klima_VypocetRow
            Return CType(Me.Rows.Find(New Object() {Pk_Klima_Vypocet}),Klima_VypocetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Klima_VypocetDataTable = CType(MyBase.Clone,Klima_VypocetDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Klima_VypocetDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPk_Klima_Vypocet = MyBase.Columns("Pk_Klima_Vypocet")
            Me.columnFk_Projekt = MyBase.Columns("Fk_Projekt")
            Me.columnDimenze2D = MyBase.Columns("Dimenze2D")
            Me.columnDimenze3D = MyBase.Columns("Dimenze3D")
            Me.columnJe_Sorpce = MyBase.Columns("Je_Sorpce")
            Me.columnRse = MyBase.Columns("Rse")
            Me.columnRsi = MyBase.Columns("Rsi")
            Me.columnTeplota2D = MyBase.Columns("Teplota2D")
            Me.columnTeplota3D = MyBase.Columns("Teplota3D")
            Me.columnBilance13788 = MyBase.Columns("Bilance13788")
            Me.columnBilance730540 = MyBase.Columns("Bilance730540")
            Me.columnBilanceOkraj = MyBase.Columns("BilanceOkraj")
            Me.columnBilanceOkraj2D = MyBase.Columns("BilanceOkraj2D")
            Me.columnTyp_Kce = MyBase.Columns("Typ_Kce")
            Me.columnCyklus_Let = MyBase.Columns("Cyklus_Let")
            Me.columnBilanceOkraj3D = MyBase.Columns("BilanceOkraj3D")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPk_Klima_Vypocet = New Global.System.Data.DataColumn("Pk_Klima_Vypocet", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPk_Klima_Vypocet)
            Me.columnFk_Projekt = New Global.System.Data.DataColumn("Fk_Projekt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFk_Projekt)
            Me.columnDimenze2D = New Global.System.Data.DataColumn("Dimenze2D", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDimenze2D)
            Me.columnDimenze3D = New Global.System.Data.DataColumn("Dimenze3D", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDimenze3D)
            Me.columnJe_Sorpce = New Global.System.Data.DataColumn("Je_Sorpce", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJe_Sorpce)
            Me.columnRse = New Global.System.Data.DataColumn("Rse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRse)
            Me.columnRsi = New Global.System.Data.DataColumn("Rsi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsi)
            Me.columnTeplota2D = New Global.System.Data.DataColumn("Teplota2D", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeplota2D)
            Me.columnTeplota3D = New Global.System.Data.DataColumn("Teplota3D", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeplota3D)
            Me.columnBilance13788 = New Global.System.Data.DataColumn("Bilance13788", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBilance13788)
            Me.columnBilance730540 = New Global.System.Data.DataColumn("Bilance730540", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBilance730540)
            Me.columnBilanceOkraj = New Global.System.Data.DataColumn("BilanceOkraj", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBilanceOkraj)
            Me.columnBilanceOkraj2D = New Global.System.Data.DataColumn("BilanceOkraj2D", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBilanceOkraj2D)
            Me.columnTyp_Kce = New Global.System.Data.DataColumn("Typ_Kce", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTyp_Kce)
            Me.columnCyklus_Let = New Global.System.Data.DataColumn("Cyklus_Let", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCyklus_Let)
            Me.columnBilanceOkraj3D = New Global.System.Data.DataColumn("BilanceOkraj3D", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBilanceOkraj3D)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPk_Klima_Vypocet}, true))
            Me.columnPk_Klima_Vypocet.AutoIncrement = true
            Me.columnPk_Klima_Vypocet.AutoIncrementSeed = -1
            Me.columnPk_Klima_Vypocet.AutoIncrementStep = -1
            Me.columnPk_Klima_Vypocet.AllowDBNull = false
            Me.columnPk_Klima_Vypocet.Unique = true
            Me.columnRse.MaxLength = 50
            Me.columnRsi.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewKlima_VypocetRow() As Klima_VypocetRow
            Return CType(Me.NewRow,Klima_VypocetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Klima_VypocetRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Klima_VypocetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Klima_VypocetRowChangedEvent) Is Nothing) Then
                RaiseEvent Klima_VypocetRowChanged(Me, New Klima_VypocetRowChangeEvent(CType(e.Row,Klima_VypocetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Klima_VypocetRowChangingEvent) Is Nothing) Then
                RaiseEvent Klima_VypocetRowChanging(Me, New Klima_VypocetRowChangeEvent(CType(e.Row,Klima_VypocetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Klima_VypocetRowDeletedEvent) Is Nothing) Then
                RaiseEvent Klima_VypocetRowDeleted(Me, New Klima_VypocetRowChangeEvent(CType(e.Row,Klima_VypocetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Klima_VypocetRowDeletingEvent) Is Nothing) Then
                RaiseEvent Klima_VypocetRowDeleting(Me, New Klima_VypocetRowChangeEvent(CType(e.Row,Klima_VypocetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveKlima_VypocetRow(ByVal row As Klima_VypocetRow)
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
            attribute2.FixedValue = "Klima_VypocetDataTable"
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
    Partial Public Class Klima_VypoctoveHodnotyDataTable
        Inherits Global.System.Data.TypedTableBase(Of Klima_VypoctoveHodnotyRow)
        
        Private columnPk_Klima_Vyp As Global.System.Data.DataColumn
        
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
            Me.TableName = "Klima_VypoctoveHodnoty"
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
        Public ReadOnly Property Pk_Klima_VypColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPk_Klima_Vyp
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Klima_VypoctoveHodnotyRow
            Get
                Return CType(Me.Rows(index),Klima_VypoctoveHodnotyRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Klima_VypoctoveHodnotyRowChanging As Klima_VypoctoveHodnotyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Klima_VypoctoveHodnotyRowChanged As Klima_VypoctoveHodnotyRowChangeEventHandler
        
    End Class
    
End Class
