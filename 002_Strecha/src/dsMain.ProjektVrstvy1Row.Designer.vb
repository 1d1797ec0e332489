Partial Public Class dsMain
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Projekt_Vrstvy1Row
        Inherits Global.System.Data.DataRow
        
        Private tableProjekt_Vrstvy1 As Projekt_Vrstvy1DataTable
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Souc_Tepelne_Vodivosti() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Souc_Tepelne_VodivostiColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Souc_Tepelne_Vodivosti' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Souc_Tepelne_VodivostiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fak_Dif_Odporu() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Fak_Dif_OdporuColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fak_Dif_Odporu' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Fak_Dif_OdporuColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sd() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.SdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sd' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.SdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ed() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.edColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ed' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.edColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property eh() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.ehColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'eh' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.ehColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Vlhkost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.VlhkostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vlhkost' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.VlhkostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hustota() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.HustotaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hustota' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.HustotaColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cena_Izolace() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Cena_IzolaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cena_Izolace' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Cena_IzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Roztec() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_RoztecColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Roztec' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_RoztecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Sirka_Jedne() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_Sirka_JedneColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Sirka_Jedne' in table 'Projekt_Vrstvy1' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_Sirka_JedneColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kr_LDreva() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_LDrevaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_LDreva' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_LDrevaColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kr_MDreva() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_MDrevaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_MDreva' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_MDrevaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_VlhkostDreva() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_VlhkostDrevaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_VlhkostDreva' in table 'Projekt_Vrstvy1' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_VlhkostDrevaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Hustota_Dreva() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_Hustota_DrevaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Hustota_Dreva' in table 'Projekt_Vrstvy1' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_Hustota_DrevaColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kr_Vyska() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_VyskaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Vyska' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_VyskaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Typ_Izolace() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_Typ_IzolaceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Typ_Izolace' in table 'Projekt_Vrstvy1' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_Typ_IzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kr_LIzolace() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_LIzolaceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_LIzolace' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_LIzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kr_MIzolace() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_MIzolaceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_MIzolace' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_MIzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Tloustka_Izolace() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_Tloustka_IzolaceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Tloustka_Izolace' in table 'Projekt_Vrstvy1' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_Tloustka_IzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Mezera() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_MezeraColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Mezera' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_MezeraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Parobrzda() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_ParobrzdaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Parobrzda' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_ParobrzdaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Sd_Parobrzda() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_Sd_ParobrzdaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Sd_Parobrzda' in table 'Projekt_Vrstvy1' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_Sd_ParobrzdaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kr_Cena_Izolace() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Kr_Cena_IzolaceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kr_Cena_Izolace' in table 'Projekt_Vrstvy1' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Kr_Cena_IzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lat_LDreva() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Lat_LDrevaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lat_LDreva' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Lat_LDrevaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lat_MDreva() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Lat_MDrevaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lat_MDreva' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Lat_MDrevaColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lat_VlhkostDreva() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Lat_VlhkostDrevaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lat_VlhkostDreva' in table 'Projekt_Vrstvy1' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Lat_VlhkostDrevaColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lat_Hustota_Dreva() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Lat_Hustota_DrevaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lat_Hustota_Dreva' in table 'Projekt_Vrstvy1' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Lat_Hustota_DrevaColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lat_Roztec() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Lat_RoztecColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lat_Roztec' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Lat_RoztecColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lat_Sirka_Jedne() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Lat_Sirka_JedneColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lat_Sirka_Jedne' in table 'Projekt_Vrstvy1' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Lat_Sirka_JedneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lat_Typ_Izolace() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Lat_Typ_IzolaceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lat_Typ_Izolace' in table 'Projekt_Vrstvy1' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Lat_Typ_IzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lat_LIzolace() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Lat_LIzolaceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lat_LIzolace' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Lat_LIzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lat_MIzolace() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Lat_MIzolaceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lat_MIzolace' in table 'Projekt_Vrstvy1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Lat_MIzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lat_Tloustka_Izolace() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Lat_Tloustka_IzolaceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lat_Tloustka_Izolace' in table 'Projekt_Vrstvy1' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Lat_Tloustka_IzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lat_Cena_Izolace() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Vrstvy1.Lat_Cena_IzolaceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lat_Cena_Izolace' in table 'Projekt_Vrstvy1' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Vrstvy1.Lat_Cena_IzolaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPk_Projekt_VrstvyNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Vrstvy1.Pk_Projekt_VrstvyColumn)
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPk_Projekt_VrstvyNull()
            Me(Me.tableProjekt_Vrstvy1.Pk_Projekt_VrstvyColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
