Option Strict Off
Option Explicit On

Partial Public Class dsMain
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Klima_VypoctoveHodnotyDataTable
        Inherits Global.System.Data.TypedTableBase(Of Klima_VypoctoveHodnotyRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call raises the untyped RowChanging event first, so handlers on the typed
            ' event run after handlers on the untyped one.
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
            ' Removes the row outright rather than marking it Deleted.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for XML serialization. It describes the table as an optional inline
        ''' schema followed by a diffgram, and adds the dsMain schema to xs unless a matching one is
        ''' already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsMain = New dsMain()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard allows zero up to an unbounded number of XML Schema elements, so
            ' the inline schema is optional.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The second wildcard requires at least one diffgram element, the format in which a
            ' DataSet writes rows together with their row states.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed namespace is taken from a fresh dsMain, so the table schema always reports
            ' the dataset namespace.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Klima_VypoctoveHodnotyDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A comparison is needed only when the set already holds a schema for this target
            ' namespace. Otherwise the dataset schema is added directly below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is serialized once into s1, which then serves as the
                    ' reference for every candidate in the loop.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is reused for each candidate, so it is truncated first. Without this,
                        ' bytes from a longer earlier schema would remain and skew the length
                        ' check.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A candidate whose serialized length differs from the dataset schema is
                        ' never taken as a match, so the byte walk is skipped for it.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Walks both streams in step and stops at the first unequal byte pair
                            ' or at the end of s1.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match. The type is then returned
                            ' without adding the schema again, so the set does not receive a
                            ' second copy for the same target namespace.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' This Finally block also runs on the early Return inside the loop, so both
                    ' streams are closed on every exit path.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace is absent from the set or no candidate passed the
            ' comparison.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class HeaderTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of HeaderTableRow)
        
        ''' <summary>
        ''' These fields are set by InitClass when the table is built fresh, and by InitVars after
        ''' cloning or deserialization.
        ''' </summary>
        Private columnDim6946 As Global.System.Data.DataColumn
        
        Private columnDimTeplot As Global.System.Data.DataColumn
        
        Private columnJeSorpce13788 As Global.System.Data.DataColumn
        
        Private columnJeSorpce730540 As Global.System.Data.DataColumn
        
        Private columnDimVlhkost As Global.System.Data.DataColumn
        
        Private columnChybaVCeniku As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "HeaderTable"
            ' InitClass runs between BeginInit and EndInit so that column setup is treated as
            ' table initialization.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Creates an empty shell carrying another table's name and settings. No columns are
        ''' created here, so the column fields stay Nothing until InitVars runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Settings are copied only when they differ from the owning DataSet, so a matching
            ' table keeps following the DataSet value. table must belong to a DataSet, since
            ' table.DataSet is dereferenced here.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture name string, not by reference.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, unlike the three settings
            ' above.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization path. The base restores the columns, and InitVars then binds the fields
        ''' to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Dim6946Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDim6946
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DimTeplotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDimTeplot
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property JeSorpce13788Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnJeSorpce13788
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property JeSorpce730540Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnJeSorpce730540
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DimVlhkostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDimVlhkost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ChybaVCenikuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChybaVCeniku
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows in the Deleted state until AcceptChanges is called.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As HeaderTableRow
            Get
                ' The index is a position in Rows. An index outside 0 to Count - 1 throws from the
                ' collection.
                Return CType(Me.Rows(index),HeaderTableRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event HeaderTableRowChanging As HeaderTableRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event HeaderTableRowChanged As HeaderTableRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event HeaderTableRowDeleting As HeaderTableRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event HeaderTableRowDeleted As HeaderTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddHeaderTableRow(ByVal row As HeaderTableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddHeaderTableRow(ByVal Dim6946 As String, ByVal DimTeplot As String, ByVal JeSorpce13788 As String, ByVal JeSorpce730540 As String, ByVal DimVlhkost As String, ByVal ChybaVCeniku As String) As HeaderTableRow
            Dim rowHeaderTableRow As HeaderTableRow = CType(Me.NewRow,HeaderTableRow)
            ' Values are positional and must follow the column order in InitClass. Adding or
            ' reordering a column means updating this array too.
            Dim columnValuesArray() As Object = New Object() {Dim6946, DimTeplot, JeSorpce13788, JeSorpce730540, DimVlhkost, ChybaVCeniku}
            ' All six values are set before the row joins the table. Rows.Add then attaches the
            ' row and raises the change events.
            rowHeaderTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHeaderTableRow)
            Return rowHeaderTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone creates the copy through CreateInstance, so this cast holds. InitVars
            ' then rebinds the column fields by name to the columns the clone holds.
            Dim cln As HeaderTableDataTable = CType(MyBase.Clone,HeaderTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HeaderTableDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Columns are looked up by name. Renaming a column in InitClass without changing it
            ' here leaves the matching field Nothing.
            Me.columnDim6946 = MyBase.Columns("Dim6946")
            Me.columnDimTeplot = MyBase.Columns("DimTeplot")
            Me.columnJeSorpce13788 = MyBase.Columns("JeSorpce13788")
            Me.columnJeSorpce730540 = MyBase.Columns("JeSorpce730540")
            Me.columnDimVlhkost = MyBase.Columns("DimVlhkost")
            Me.columnChybaVCeniku = MyBase.Columns("ChybaVCeniku")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' The order of columns here fixes the ItemArray order used by AddHeaderTableRow. All
            ' six columns are String, have no expression, and are written as XML elements.
            Me.columnDim6946 = New Global.System.Data.DataColumn("Dim6946", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDim6946)
            Me.columnDimTeplot = New Global.System.Data.DataColumn("DimTeplot", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDimTeplot)
            Me.columnJeSorpce13788 = New Global.System.Data.DataColumn("JeSorpce13788", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJeSorpce13788)
            Me.columnJeSorpce730540 = New Global.System.Data.DataColumn("JeSorpce730540", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJeSorpce730540)
            Me.columnDimVlhkost = New Global.System.Data.DataColumn("DimVlhkost", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDimVlhkost)
            Me.columnChybaVCeniku = New Global.System.Data.DataColumn("ChybaVCeniku", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChybaVCeniku)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewHeaderTableRow() As HeaderTableRow
            Return CType(Me.NewRow,HeaderTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' This lets NewRow produce HeaderTableRow instances. The casts in NewHeaderTableRow,
            ' Item and AddHeaderTableRow depend on it.
            Return New HeaderTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Must name the same row type that NewRowFromBuilder creates.
            Return GetType(HeaderTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The untyped event fires in the base call, before the typed HeaderTableRowChanged
            ' event.
            MyBase.OnRowChanged(e)
            RaiseEvent HeaderTableRowChanged(Me, New HeaderTableRowChangeEvent(CType(e.Row,HeaderTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The typed Changing event fires after the base call, once untyped handlers have seen
            ' the change.
            MyBase.OnRowChanging(e)
            RaiseEvent HeaderTableRowChanging(Me, New HeaderTableRowChangeEvent(CType(e.Row,HeaderTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent HeaderTableRowDeleted(Me, New HeaderTableRowChangeEvent(CType(e.Row,HeaderTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is still readable here, before deletion. In OnRowDeleted its current values
            ' are no longer available.
            MyBase.OnRowDeleting(e)
            RaiseEvent HeaderTableRowDeleting(Me, New HeaderTableRowChangeEvent(CType(e.Row,HeaderTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveHeaderTableRow(ByVal row As HeaderTableRow)
            ' Rows.Remove removes the row outright instead of marking it Deleted, so no pending
            ' delete remains for a later update.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds the same wildcard schema and runs the same duplicate check as
        ''' Klima_VypoctoveHodnotyDataTable.GetTypedTableSchema. The only difference is the
        ''' tableTypeName value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsMain = New dsMain()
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
            attribute2.FixedValue = "HeaderTableDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Projekt_Vrstvy1Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is cached once, so each property reaches its column object
            ' directly. The cast requires the builder to come from a Projekt_Vrstvy1DataTable.
            Me.tableProjekt_Vrstvy1 = CType(Me.Table,Projekt_Vrstvy1DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Pk_Projekt_Vrstvy() As Integer
            Get
                Try 
                    ' A DBNull value fails the cast and is rethrown as StrongTypingException
                    ' naming the column. Callers reading a column that may be empty must check it
                    ' for DBNull first.
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Pk_Projekt_VrstvyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pk_Projekt_Vrstvy' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                ' The value is stored as given, with no range or null check.
                Me(Me.tableProjekt_Vrstvy1.Pk_Projekt_VrstvyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fk_projekt() As Integer
            Get
                Try 
                    ' The same DBNull rule applies: an empty foreign key surfaces as
                    ' StrongTypingException, not as 0.
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Fk_projektColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fk_projekt' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Fk_projektColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cislo_Vrstvy() As Integer
            Get
                Try 
                    ' Cislo_Vrstvy is stored as an Integer. A DBNull value throws here rather than
                    ' reading as 0.
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Cislo_VrstvyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cislo_Vrstvy' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Cislo_VrstvyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fk_Material() As Integer
            Get
                Try 
                    ' An empty material key throws StrongTypingException and never reads as 0.
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Fk_MaterialColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fk_Material' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Fk_MaterialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Material_Vrstvy() As String
            Get
                Try 
                    ' A DBNull value throws even though String could hold Nothing. An unset
                    ' material text is not returned as an empty string.
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Material_VrstvyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Material_Vrstvy' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Material_VrstvyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tloustka_Vrstvy() As Double
            Get
                Try 
                    ' The value is converted to Double through CType. A DBNull thickness throws
                    ' StrongTypingException instead of reading as 0.0.
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Tloustka_VrstvyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tloustka_Vrstvy' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                ' Thickness is stored without a range check, so zero or negative values are
                ' accepted here.
                Me(Me.tableProjekt_Vrstvy1.Tloustka_VrstvyColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
