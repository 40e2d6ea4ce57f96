Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
	
	Partial Public Class _750_034Row
		Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property SezII_Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.SezII_RimbColumn), Me.dt750_034.SezII_RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Property X35EsoneroGar() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dt750_034.X35EsoneroGarColumn), Me.dt750_034.X35EsoneroGarColumn.ColumnName)
			End Get
            Set(ByVal value As Short)
                If Not ("0|1|3|4").Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna X35EsoneroGar della tabella 750_034", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_034.X35EsoneroGarColumn), value, Me.dt750_034.X35EsoneroGarColumn.ColumnName)
                End If
            End Set
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X35Firma() As String
			Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.X35FirmaColumn), Me.dt750_034.X35FirmaColumn.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X35FirmaColumn), value, Me.dt750_034.X35FirmaColumn.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X35Interpello() As String
			Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.X35InterpelloColumn), Me.dt750_034.X35InterpelloColumn.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X35InterpelloColumn), value, Me.dt750_034.X35InterpelloColumn.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X35_A() As String
			Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.X35_AColumn), Me.dt750_034.X35_AColumn.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X35_AColumn), value, Me.dt750_034.X35_AColumn.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X35_B() As String
			Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.X35_BColumn), Me.dt750_034.X35_BColumn.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X35_BColumn), value, Me.dt750_034.X35_BColumn.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X35_C() As String
			Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.X35_CColumn), Me.dt750_034.X35_CColumn.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X35_CColumn), value, Me.dt750_034.X35_CColumn.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X35Firma_2() As String
			Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.X35Firma_2Column), Me.dt750_034.X35Firma_2Column.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X35Firma_2Column), value, Me.dt750_034.X35Firma_2Column.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property NumModSezIV() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dt750_034.NumModSezIVColumn), Me.dt750_034.NumModSezIVColumn.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.NumModSezIVColumn), value, Me.dt750_034.NumModSezIVColumn.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TotSez_IV() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.TotSez_IVColumn), Me.dt750_034.TotSez_IVColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.TotSez_IVColumn), value, Me.dt750_034.TotSez_IVColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property TotSez_IV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.TotSez_IVColumn), Me.dt750_034.TotSez_IVColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X51Ecc() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51EccColumn), Me.dt750_034.X51EccColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X51EccColumn), value, Me.dt750_034.X51EccColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property X51Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51EccColumn), Me.dt750_034.X51EccColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X51DiCui() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51DiCuiColumn), Me.dt750_034.X51DiCuiColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X51DiCuiColumn), value, Me.dt750_034.X51DiCuiColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property X51DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51DiCuiColumn), Me.dt750_034.X51DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X51Rit() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51RitColumn), Me.dt750_034.X51RitColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X51RitColumn), value, Me.dt750_034.X51RitColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property X51Rit(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51RitColumn), Me.dt750_034.X51RitColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X51CreRimb() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51CreRimbColumn), Me.dt750_034.X51CreRimbColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X51CreRimbColumn), value, Me.dt750_034.X51CreRimbColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property X51CreRimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51CreRimbColumn), Me.dt750_034.X51CreRimbColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X51CreUt() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51CreUtColumn), Me.dt750_034.X51CreUtColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X51CreUtColumn), value, Me.dt750_034.X51CreUtColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property X51CreUt(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51CreUtColumn), Me.dt750_034.X51CreUtColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Irap_Cred() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_CredColumn), Me.dt750_034.Irap_CredColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.Irap_CredColumn), value, Me.dt750_034.Irap_CredColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property Irap_Cred(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_CredColumn), Me.dt750_034.Irap_CredColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Irap_Ecc() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_EccColumn), Me.dt750_034.Irap_EccColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.Irap_EccColumn), value, Me.dt750_034.Irap_EccColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property Irap_Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_EccColumn), Me.dt750_034.Irap_EccColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Irap_Rimb() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_RimbColumn), Me.dt750_034.Irap_RimbColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.Irap_RimbColumn), value, Me.dt750_034.Irap_RimbColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property Irap_Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_RimbColumn), Me.dt750_034.Irap_RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Irap_Comp() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_CompColumn), Me.dt750_034.Irap_CompColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.Irap_CompColumn), value, Me.dt750_034.Irap_CompColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property Irap_Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_CompColumn), Me.dt750_034.Irap_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Property RipTributi() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dt750_034.RipTributiColumn), Me.dt750_034.RipTributiColumn.ColumnName)
			End Get
            Set(ByVal value As Short)
                If Not ("0|1|2").Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna RipTributi della tabella 750_034", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_034.RipTributiColumn), value, Me.dt750_034.RipTributiColumn.ColumnName)
                End If
            End Set
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TotCreF24_RX() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreF24_RXColumn), Me.dt750_034.TotCreF24_RXColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.TotCreF24_RXColumn), value, Me.dt750_034.TotCreF24_RXColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property TotCreF24_RX(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreF24_RXColumn), Me.dt750_034.TotCreF24_RXColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TotCreF24_IQ() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreF24_IQColumn), Me.dt750_034.TotCreF24_IQColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.TotCreF24_IQColumn), value, Me.dt750_034.TotCreF24_IQColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property TotCreF24_IQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreF24_IQColumn), Me.dt750_034.TotCreF24_IQColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property IS90() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IS90Column), Me.dt750_034.IS90Column.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.IS90Column), value, Me.dt750_034.IS90Column.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property IS90(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IS90Column), Me.dt750_034.IS90Column.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TotCreF24() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreF24Column), Me.dt750_034.TotCreF24Column.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.TotCreF24Column), value, Me.dt750_034.TotCreF24Column.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property TotCreF24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreF24Column), Me.dt750_034.TotCreF24Column.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property ImpSosRidEsPrec() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosRidEsPrecColumn), Me.dt750_034.ImpSosRidEsPrecColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.ImpSosRidEsPrecColumn), value, Me.dt750_034.ImpSosRidEsPrecColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property ImpSosRidEsPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosRidEsPrecColumn), Me.dt750_034.ImpSosRidEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property ImpSosRidEsCorr() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosRidEsCorrColumn), Me.dt750_034.ImpSosRidEsCorrColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.ImpSosRidEsCorrColumn), value, Me.dt750_034.ImpSosRidEsCorrColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property ImpSosRidEsCorr(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosRidEsCorrColumn), Me.dt750_034.ImpSosRidEsCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
		
	End Class
	
End Class
