Option Strict Off
Option Explicit On

Partial Public Class MaterialyDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Projekt_EkonomikaRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetT_Amp_AnualNull()
            Me(Me.tableProjekt_Ekonomika.T_Amp_AnualColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInflaceNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Ekonomika.InflaceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInflaceNull()
            Me(Me.tableProjekt_Ekonomika.InflaceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUrokNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Ekonomika.UrokColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUrokNull()
            Me(Me.tableProjekt_Ekonomika.UrokColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUverNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Ekonomika.UverColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUverNull()
            Me(Me.tableProjekt_Ekonomika.UverColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDoba_splatnosti_uveruNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Ekonomika.Doba_splatnosti_uveruColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDoba_splatnosti_uveruNull()
            Me(Me.tableProjekt_Ekonomika.Doba_splatnosti_uveruColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUdrzbaNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Ekonomika.UdrzbaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUdrzbaNull()
            Me(Me.tableProjekt_Ekonomika.UdrzbaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDiskontNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Ekonomika.DiskontColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDiskontNull()
            Me(Me.tableProjekt_Ekonomika.DiskontColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Projekt_VrstvyRow
        Inherits Global.System.Data.DataRow
        
        Private tableProjekt_Vrstvy As Projekt_VrstvyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProjekt_Vrstvy = CType(Me.Table,Projekt_VrstvyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Pk_Projekt_Vrstvy() As Integer
            Get
                Return CType(Me(Me.tableProjekt_Vrstvy.Pk_Projekt_VrstvyColumn),Integer)
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Pk_Projekt_VrstvyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fk_projekt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Fk_projektColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fk_projekt' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Fk_projektColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cislo_Vrstvy() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Cislo_VrstvyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cislo_Vrstvy' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Cislo_VrstvyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fk_Material() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Fk_MaterialColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fk_Material' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Fk_MaterialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Material_Vrstvy() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Material_VrstvyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Material_Vrstvy' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Material_VrstvyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tloustka_Vrstvy() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Tloustka_VrstvyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tloustka_Vrstvy' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Tloustka_VrstvyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Souc_Tepelne_Vodivosti() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Souc_Tepelne_VodivostiColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Souc_Tepelne_Vodivosti' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Souc_Tepelne_VodivostiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fak_Dif_Odporu() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Fak_Dif_OdporuColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fak_Dif_Odporu' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Fak_Dif_OdporuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sd() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.SdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sd' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.SdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ed() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.edColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ed' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.edColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property eh() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.ehColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'eh' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.ehColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Vlhkost() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.VlhkostColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vlhkost' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.VlhkostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hustota() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.HustotaColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hustota' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.HustotaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cena_Izolace() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Cena_IzolaceColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cena_Izolace' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Cena_IzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Roztec() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_RoztecColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Roztec' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_RoztecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Sirka_Jedne() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_Sirka_JedneColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Sirka_Jedne' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_Sirka_JedneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_LDreva() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_LDrevaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_LDreva' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_LDrevaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_MDreva() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_MDrevaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_MDreva' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_MDrevaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_VlhkostDreva() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_VlhkostDrevaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_VlhkostDreva' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_VlhkostDrevaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Hustota_Dreva() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_Hustota_DrevaColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Hustota_Dreva' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_Hustota_DrevaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Vyska() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_VyskaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Vyska' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_VyskaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Typ_Izolace() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_Typ_IzolaceColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Typ_Izolace' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_Typ_IzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_LIzolace() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_LIzolaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_LIzolace' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_LIzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_MIzolace() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_MIzolaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_MIzolace' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_MIzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Tloustka_Izolace() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_Tloustka_IzolaceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Tloustka_Izolace' in table 'Projekt_Vrstvy' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_Tloustka_IzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Mezera() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_MezeraColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Mezera' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_MezeraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Parobrzda() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_ParobrzdaColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Parobrzda' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_ParobrzdaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Sd_Parobrzda() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_Sd_ParobrzdaColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Sd_Parobrzda' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_Sd_ParobrzdaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Cena_Izolace() As Single
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy.Kr_Cena_IzolaceColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Cena_Izolace' in table 'Projekt_Vrstvy' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy.Kr_Cena_IzolaceColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
