Option Strict Off
Option Explicit On

Partial Public Class MaterialyDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ProjektRow
        Inherits Global.System.Data.DataRow
        
        Private tableProjekt As ProjektDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Datum_Vytvoreni() As Date
            Get
                Try 
                    Return CType(Me(Me.tableProjekt.Datum_VytvoreniColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Datum_Vytvoreni' in table 'Projekt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt.Datum_VytvoreniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Mustr() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableProjekt.MustrColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mustr' in table 'Projekt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt.MustrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Vypocet_Q() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt.Vypocet_QColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vypocet_Q' in table 'Projekt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt.Vypocet_QColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Vypocet_U() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt.Vypocet_UColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vypocet_U' in table 'Projekt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt.Vypocet_UColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNazev_projektuNull() As Boolean
            Return Me.IsNull(Me.tableProjekt.Nazev_projektuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNazev_projektuNull()
            Me(Me.tableProjekt.Nazev_projektuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDatum_VytvoreniNull() As Boolean
            Return Me.IsNull(Me.tableProjekt.Datum_VytvoreniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDatum_VytvoreniNull()
            Me(Me.tableProjekt.Datum_VytvoreniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMustrNull() As Boolean
            Return Me.IsNull(Me.tableProjekt.MustrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMustrNull()
            Me(Me.tableProjekt.MustrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVypocet_QNull() As Boolean
            Return Me.IsNull(Me.tableProjekt.Vypocet_QColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVypocet_QNull()
            Me(Me.tableProjekt.Vypocet_QColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVypocet_UNull() As Boolean
            Return Me.IsNull(Me.tableProjekt.Vypocet_UColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVypocet_UNull()
            Me(Me.tableProjekt.Vypocet_UColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetProjekt_VrstvyRows() As Projekt_VrstvyRow()
            If (Me.Table.ChildRelations("Projekt_Projekt_Vrstvy") Is Nothing) Then
                Return New Projekt_VrstvyRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Projekt_Projekt_Vrstvy")),Projekt_VrstvyRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Projekt_EkonomikaRow
        Inherits Global.System.Data.DataRow
        
        Private tableProjekt_Ekonomika As Projekt_EkonomikaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProjekt_Ekonomika = CType(Me.Table,Projekt_EkonomikaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Pk_Ekonomika() As Integer
            Get
                Return CType(Me(Me.tableProjekt_Ekonomika.Pk_EkonomikaColumn),Integer)
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.Pk_EkonomikaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fk_Projekt() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.Fk_ProjektColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fk_Projekt' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.Fk_ProjektColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cena_Tepla() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.Cena_TeplaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cena_Tepla' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.Cena_TeplaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cena_Tepla_MJ() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.Cena_Tepla_MJColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cena_Tepla_MJ' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.Cena_Tepla_MJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ucinnost() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.UcinnostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ucinnost' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.UcinnostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Rocni_Rust_Tepla() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.Rocni_Rust_TeplaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rocni_Rust_Tepla' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.Rocni_Rust_TeplaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zivotnost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.ZivotnostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Zivotnost' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.ZivotnostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Plocha_Strechy() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.Plocha_StrechyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Plocha_Strechy' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.Plocha_StrechyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property t_intVzduch() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.t_intVzduchColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't_intVzduch' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.t_intVzduchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property t_ext() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.t_extColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't_ext' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.t_extColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Delka_Otop_Obdobi() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.Delka_Otop_ObdobiColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Delka_Otop_Obdobi' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.Delka_Otop_ObdobiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CenaIzolaceStrechy() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.CenaIzolaceStrechyColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CenaIzolaceStrechy' in table 'Projekt_Ekonomika' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.CenaIzolaceStrechyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SoucHodnotaNakladu() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.SoucHodnotaNakladuColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoucHodnotaNakladu' in table 'Projekt_Ekonomika' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.SoucHodnotaNakladuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dummy() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.dummyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dummy' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.dummyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Info() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.InfoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Info' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.InfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nadmVyska() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.nadmVyskaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nadmVyska' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.nadmVyskaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tem() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.temColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tem' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.temColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lokalita() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.LokalitaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lokalita' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.LokalitaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Oblast() As Short
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.OblastColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Oblast' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.OblastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Exterier() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.ExterierColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Exterier' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.ExterierColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Vytapeni() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.VytapeniColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vytapeni' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.VytapeniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RhTrida() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.RhTridaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RhTrida' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.RhTridaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RhInt() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.RhIntColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RhInt' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.RhIntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Te_n() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.Te_nColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Te_n' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.Te_nColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ti_n() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.Ti_nColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ti_n' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.Ti_nColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TypZemina() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.TypZeminaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TypZemina' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.TypZeminaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LambdaZemina() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Ekonomika.LambdaZeminaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LambdaZemina' in table 'Projekt_Ekonomika' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Ekonomika.LambdaZeminaColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
