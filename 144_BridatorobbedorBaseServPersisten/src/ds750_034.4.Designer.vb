Partial Public Class ds750_034
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property X21Ecc() As Long
            Get
                X21Ecc = MyBase.GetFieldLong(Me(Me.dt750_034.X21EccColumn), Me.dt750_034.X21EccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X21EccColumn), value, Me.dt750_034.X21EccColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X21Ecc(ByVal bolNegative As Boolean) As Long
            Get
                X21Ecc = MyBase.GetFieldLong(Me(Me.dt750_034.X21EccColumn), Me.dt750_034.X21EccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X21Rimb() As Long
            Get
                X21Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.X21RimbColumn), Me.dt750_034.X21RimbColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X21RimbColumn), value, Me.dt750_034.X21RimbColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X21Rimb(ByVal bolNegative As Boolean) As Long
            Get
                X21Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.X21RimbColumn), Me.dt750_034.X21RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24_DI() As Long
            Get
                X24_DI = MyBase.GetFieldLong(Me(Me.dt750_034.X24_DIColumn), Me.dt750_034.X24_DIColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24_DIColumn), value, Me.dt750_034.X24_DIColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24_DI(ByVal bolNegative As Boolean) As Long
            Get
                X24_DI = MyBase.GetFieldLong(Me(Me.dt750_034.X24_DIColumn), Me.dt750_034.X24_DIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24_DaRW() As Long
            Get
                X24_DaRW = MyBase.GetFieldLong(Me(Me.dt750_034.X24_DaRWColumn), Me.dt750_034.X24_DaRWColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24_DaRWColumn), value, Me.dt750_034.X24_DaRWColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24_DaRW(ByVal bolNegative As Boolean) As Long
            Get
                X24_DaRW = MyBase.GetFieldLong(Me(Me.dt750_034.X24_DaRWColumn), Me.dt750_034.X24_DaRWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24Debito() As Long
            Get
                X24Debito = MyBase.GetFieldLong(Me(Me.dt750_034.X24DebitoColumn), Me.dt750_034.X24DebitoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24DebitoColumn), value, Me.dt750_034.X24DebitoColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24Debito(ByVal bolNegative As Boolean) As Long
            Get
                X24Debito = MyBase.GetFieldLong(Me(Me.dt750_034.X24DebitoColumn), Me.dt750_034.X24DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24Cred() As Long
            Get
                X24Cred = MyBase.GetFieldLong(Me(Me.dt750_034.X24CredColumn), Me.dt750_034.X24CredColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24CredColumn), value, Me.dt750_034.X24CredColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24Cred(ByVal bolNegative As Boolean) As Long
            Get
                X24Cred = MyBase.GetFieldLong(Me(Me.dt750_034.X24CredColumn), Me.dt750_034.X24CredColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24Ecc() As Long
            Get
                X24Ecc = MyBase.GetFieldLong(Me(Me.dt750_034.X24EccColumn), Me.dt750_034.X24EccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24EccColumn), value, Me.dt750_034.X24EccColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24Ecc(ByVal bolNegative As Boolean) As Long
            Get
                X24Ecc = MyBase.GetFieldLong(Me(Me.dt750_034.X24EccColumn), Me.dt750_034.X24EccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24Rimb() As Long
            Get
                X24Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.X24RimbColumn), Me.dt750_034.X24RimbColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24RimbColumn), value, Me.dt750_034.X24RimbColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24Rimb(ByVal bolNegative As Boolean) As Long
            Get
                X24Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.X24RimbColumn), Me.dt750_034.X24RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24Comp() As Long
            Get
                X24Comp = MyBase.GetFieldLong(Me(Me.dt750_034.X24CompColumn), Me.dt750_034.X24CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24CompColumn), value, Me.dt750_034.X24CompColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24Comp(ByVal bolNegative As Boolean) As Long
            Get
                X24Comp = MyBase.GetFieldLong(Me(Me.dt750_034.X24CompColumn), Me.dt750_034.X24CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25_DI() As Long
            Get
                X25_DI = MyBase.GetFieldLong(Me(Me.dt750_034.X25_DIColumn), Me.dt750_034.X25_DIColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25_DIColumn), value, Me.dt750_034.X25_DIColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25_DI(ByVal bolNegative As Boolean) As Long
            Get
                X25_DI = MyBase.GetFieldLong(Me(Me.dt750_034.X25_DIColumn), Me.dt750_034.X25_DIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25_DaRW() As Long
            Get
                X25_DaRW = MyBase.GetFieldLong(Me(Me.dt750_034.X25_DaRWColumn), Me.dt750_034.X25_DaRWColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25_DaRWColumn), value, Me.dt750_034.X25_DaRWColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25_DaRW(ByVal bolNegative As Boolean) As Long
            Get
                X25_DaRW = MyBase.GetFieldLong(Me(Me.dt750_034.X25_DaRWColumn), Me.dt750_034.X25_DaRWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25Debito() As Long
            Get
                X25Debito = MyBase.GetFieldLong(Me(Me.dt750_034.X25DebitoColumn), Me.dt750_034.X25DebitoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25DebitoColumn), value, Me.dt750_034.X25DebitoColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25Debito(ByVal bolNegative As Boolean) As Long
            Get
                X25Debito = MyBase.GetFieldLong(Me(Me.dt750_034.X25DebitoColumn), Me.dt750_034.X25DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25Cred() As Long
            Get
                X25Cred = MyBase.GetFieldLong(Me(Me.dt750_034.X25CredColumn), Me.dt750_034.X25CredColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25CredColumn), value, Me.dt750_034.X25CredColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25Cred(ByVal bolNegative As Boolean) As Long
            Get
                X25Cred = MyBase.GetFieldLong(Me(Me.dt750_034.X25CredColumn), Me.dt750_034.X25CredColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25Ecc() As Long
            Get
                X25Ecc = MyBase.GetFieldLong(Me(Me.dt750_034.X25EccColumn), Me.dt750_034.X25EccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25EccColumn), value, Me.dt750_034.X25EccColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25Ecc(ByVal bolNegative As Boolean) As Long
            Get
                X25Ecc = MyBase.GetFieldLong(Me(Me.dt750_034.X25EccColumn), Me.dt750_034.X25EccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25Rimb() As Long
            Get
                X25Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.X25RimbColumn), Me.dt750_034.X25RimbColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25RimbColumn), value, Me.dt750_034.X25RimbColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25Rimb(ByVal bolNegative As Boolean) As Long
            Get
                X25Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.X25RimbColumn), Me.dt750_034.X25RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25Comp() As Long
            Get
                X25Comp = MyBase.GetFieldLong(Me(Me.dt750_034.X25CompColumn), Me.dt750_034.X25CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25CompColumn), value, Me.dt750_034.X25CompColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25Comp(ByVal bolNegative As Boolean) As Long
            Get
                X25Comp = MyBase.GetFieldLong(Me(Me.dt750_034.X25CompColumn), Me.dt750_034.X25CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SezIITotComp() As Long
            Get
                SezIITotComp = MyBase.GetFieldLong(Me(Me.dt750_034.SezIITotCompColumn), Me.dt750_034.SezIITotCompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SezIITotCompColumn), value, Me.dt750_034.SezIITotCompColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SezIITotComp(ByVal bolNegative As Boolean) As Long
            Get
                SezIITotComp = MyBase.GetFieldLong(Me(Me.dt750_034.SezIITotCompColumn), Me.dt750_034.SezIITotCompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumRighi_SezII() As Short
            Get
                NumRighi_SezII = MyBase.GetFieldshort(Me(Me.dt750_034.NumRighi_SezIIColumn), Me.dt750_034.NumRighi_SezIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.NumRighi_SezIIColumn), value, Me.dt750_034.NumRighi_SezIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property UtiCreQuaRQ() As Short
            Get
                UtiCreQuaRQ = MyBase.GetFieldshort(Me(Me.dt750_034.UtiCreQuaRQColumn), Me.dt750_034.UtiCreQuaRQColumn.ColumnName)
            End Get
            Set
                If "0|1|2|3|4|5|6".Contains(value.ToString) = False Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna UtiCreQuaRQ della tabella 750_034")
                    Exit Property
                End If
      
                MyBase.SetField(Me(Me.dt750_034.UtiCreQuaRQColumn), value, Me.dt750_034.UtiCreQuaRQColumn.ColumnName)
            End Set
        End Property
        
        Public Property UtiCreAltri_I() As Short
            Get
                UtiCreAltri_I = MyBase.GetFieldshort(Me(Me.dt750_034.UtiCreAltri_IColumn), Me.dt750_034.UtiCreAltri_IColumn.ColumnName)
            End Get
            Set
                If "0|1|2|3|4".Contains(value.ToString) = False Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna UtiCreAltri_I della tabella 750_034")
                    Exit Property
                End If
      
                MyBase.SetField(Me(Me.dt750_034.UtiCreAltri_IColumn), value, Me.dt750_034.UtiCreAltri_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property UtiCreAltri_III() As Short
            Get
                UtiCreAltri_III = MyBase.GetFieldshort(Me(Me.dt750_034.UtiCreAltri_IIIColumn), Me.dt750_034.UtiCreAltri_IIIColumn.ColumnName)
            End Get
            Set
                If "0|1|2|3".Contains(value.ToString) = False Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna UtiCreAltri_III della tabella 750_034")
                    Exit Property
                End If
      
                MyBase.SetField(Me(Me.dt750_034.UtiCreAltri_IIIColumn), value, Me.dt750_034.UtiCreAltri_IIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property ModCompInt() As Short
            Get
                ModCompInt = MyBase.GetFieldshort(Me(Me.dt750_034.ModCompIntColumn), Me.dt750_034.ModCompIntColumn.ColumnName)
            End Get
            Set
                If "0|1|2".Contains(value.ToString) = False Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna ModCompInt della tabella 750_034")
                    Exit Property
                End If
      
                MyBase.SetField(Me(Me.dt750_034.ModCompIntColumn), value, Me.dt750_034.ModCompIntColumn.ColumnName)
            End Set
        End Property
        
        Public Property SezII_EccCre() As Long
            Get
                SezII_EccCre = MyBase.GetFieldLong(Me(Me.dt750_034.SezII_EccCreColumn), Me.dt750_034.SezII_EccCreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SezII_EccCreColumn), value, Me.dt750_034.SezII_EccCreColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SezII_EccCre(ByVal bolNegative As Boolean) As Long
            Get
                SezII_EccCre = MyBase.GetFieldLong(Me(Me.dt750_034.SezII_EccCreColumn), Me.dt750_034.SezII_EccCreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SezII_Rimb() As Long
            Get
                SezII_Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.SezII_RimbColumn), Me.dt750_034.SezII_RimbColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SezII_RimbColumn), value, Me.dt750_034.SezII_RimbColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
