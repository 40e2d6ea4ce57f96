Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
Inherits DataSetBase
  Partial Public Class _750_027Row
    Inherits DataRowBase

			Public Property S11_SocNonOp() As Int16
    		Get
					Return Me.GetFieldShort(Me(Me.dt750_027.S11_SocNonOpColumn), Me.dt750_027.S11_SocNonOpColumn.ColumnName)
    		End Get
    		Set(ByVal value As Int16)
					If "0|1|2|3".Contains(value.ToString) = False Then
						MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_SocNonOp della tabella 750_027", value.ToString))
					Else
						Me.SetField(Me(Me.dt750_027.S11_SocNonOpColumn), value, Me.dt750_027.S11_SocNonOpColumn.ColumnName)
					End If
    		End Set
    	End Property

			Public Property S11_Irap() As Int16
    		Get
					Return Me.GetFieldShort(Me(Me.dt750_027.S11_IrapColumn), Me.dt750_027.S11_IrapColumn.ColumnName)
    		End Get
    		Set(ByVal value As Int16)
					If "0|1|2|3".Contains(value.ToString) = False Then
						MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_Irap della tabella 750_027", value.ToString))
					Else
						Me.SetField(Me(Me.dt750_027.S11_IrapColumn), value, Me.dt750_027.S11_IrapColumn.ColumnName)
					End If
    		End Set
    	End Property

			Public Property S11_IVA() As Int16
    		Get
					Return Me.GetFieldShort(Me(Me.dt750_027.S11_IVAColumn), Me.dt750_027.S11_IVAColumn.ColumnName)
    		End Get
    		Set(ByVal value As Int16)
					If "0|1|2|3".Contains(value.ToString) = False Then
						MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_IVA della tabella 750_027", value.ToString))
					Else
						Me.SetField(Me(Me.dt750_027.S11_IVAColumn), value, Me.dt750_027.S11_IVAColumn.ColumnName)
					End If
    		End Set
    	End Property

			Public Property S11_CasiPar() As Int16
    		Get
					Return Me.GetFieldShort(Me(Me.dt750_027.S11_CasiParColumn), Me.dt750_027.S11_CasiParColumn.ColumnName)
    		End Get
    		Set(ByVal value As Int16)
					If "0|1|2".Contains(value.ToString) = False Then
						MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_CasiPar della tabella 750_027", value.ToString))
					Else
						Me.SetField(Me(Me.dt750_027.S11_CasiParColumn), value, Me.dt750_027.S11_CasiParColumn.ColumnName)
					End If
    		End Set
    	End Property

			Public Property AnnoPrec3_GG() As Int16
    		Get
					Return Me.GetFieldShort(Me(Me.dt750_027.AnnoPrec3_GGColumn), Me.dt750_027.AnnoPrec3_GGColumn.ColumnName)
    		End Get
    		Set(ByVal value As Int16)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_GGColumn), value, Me.dt750_027.AnnoPrec3_GGColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads Property AnnoPrec3_Beni() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_BeniColumn), Me.dt750_027.AnnoPrec3_BeniColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_BeniColumn), value, Me.dt750_027.AnnoPrec3_BeniColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_Beni(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_BeniColumn), Me.dt750_027.AnnoPrec3_BeniColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_ImmA10() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ImmA10Column), Me.dt750_027.AnnoPrec3_ImmA10Column.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_ImmA10Column), value, Me.dt750_027.AnnoPrec3_ImmA10Column.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_ImmA10(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ImmA10Column), Me.dt750_027.AnnoPrec3_ImmA10Column.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_ImmAb() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ImmAbColumn), Me.dt750_027.AnnoPrec3_ImmAbColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_ImmAbColumn), value, Me.dt750_027.AnnoPrec3_ImmAbColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_ImmAb(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ImmAbColumn), Me.dt750_027.AnnoPrec3_ImmAbColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_Imm() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ImmColumn), Me.dt750_027.AnnoPrec3_ImmColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_ImmColumn), value, Me.dt750_027.AnnoPrec3_ImmColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_Imm(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ImmColumn), Me.dt750_027.AnnoPrec3_ImmColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_Altre() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_AltreColumn), Me.dt750_027.AnnoPrec3_AltreColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_AltreColumn), value, Me.dt750_027.AnnoPrec3_AltreColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_Altre(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_AltreColumn), Me.dt750_027.AnnoPrec3_AltreColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_Ricavi() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_RicaviColumn), Me.dt750_027.AnnoPrec3_RicaviColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_RicaviColumn), value, Me.dt750_027.AnnoPrec3_RicaviColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_Ricavi(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_RicaviColumn), Me.dt750_027.AnnoPrec3_RicaviColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_IncRim() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_IncRimColumn), Me.dt750_027.AnnoPrec3_IncRimColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_IncRimColumn), value, Me.dt750_027.AnnoPrec3_IncRimColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_IncRim(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_IncRimColumn), Me.dt750_027.AnnoPrec3_IncRimColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_Prov() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ProvColumn), Me.dt750_027.AnnoPrec3_ProvColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_ProvColumn), value, Me.dt750_027.AnnoPrec3_ProvColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_Prov(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ProvColumn), Me.dt750_027.AnnoPrec3_ProvColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_Comuni() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ComuniColumn), Me.dt750_027.AnnoPrec3_ComuniColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_ComuniColumn), value, Me.dt750_027.AnnoPrec3_ComuniColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_Comuni(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ComuniColumn), Me.dt750_027.AnnoPrec3_ComuniColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Property AnnoPrec2_GG() As Int16
    		Get
					Return Me.GetFieldShort(Me(Me.dt750_027.AnnoPrec2_GGColumn), Me.dt750_027.AnnoPrec2_GGColumn.ColumnName)
    		End Get
    		Set(ByVal value As Int16)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_GGColumn), value, Me.dt750_027.AnnoPrec2_GGColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads Property AnnoPrec2_Beni() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_BeniColumn), Me.dt750_027.AnnoPrec2_BeniColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_BeniColumn), value, Me.dt750_027.AnnoPrec2_BeniColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_Beni(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_BeniColumn), Me.dt750_027.AnnoPrec2_BeniColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_ImmA10() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ImmA10Column), Me.dt750_027.AnnoPrec2_ImmA10Column.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_ImmA10Column), value, Me.dt750_027.AnnoPrec2_ImmA10Column.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_ImmA10(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ImmA10Column), Me.dt750_027.AnnoPrec2_ImmA10Column.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_ImmAb() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ImmAbColumn), Me.dt750_027.AnnoPrec2_ImmAbColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_ImmAbColumn), value, Me.dt750_027.AnnoPrec2_ImmAbColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_ImmAb(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ImmAbColumn), Me.dt750_027.AnnoPrec2_ImmAbColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_Imm() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ImmColumn), Me.dt750_027.AnnoPrec2_ImmColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_ImmColumn), value, Me.dt750_027.AnnoPrec2_ImmColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_Imm(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ImmColumn), Me.dt750_027.AnnoPrec2_ImmColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_Altre() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_AltreColumn), Me.dt750_027.AnnoPrec2_AltreColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_AltreColumn), value, Me.dt750_027.AnnoPrec2_AltreColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_Altre(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_AltreColumn), Me.dt750_027.AnnoPrec2_AltreColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_Ricavi() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_RicaviColumn), Me.dt750_027.AnnoPrec2_RicaviColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_RicaviColumn), value, Me.dt750_027.AnnoPrec2_RicaviColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_Ricavi(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_RicaviColumn), Me.dt750_027.AnnoPrec2_RicaviColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_IncRim() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_IncRimColumn), Me.dt750_027.AnnoPrec2_IncRimColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_IncRimColumn), value, Me.dt750_027.AnnoPrec2_IncRimColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_IncRim(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_IncRimColumn), Me.dt750_027.AnnoPrec2_IncRimColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_Prov() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ProvColumn), Me.dt750_027.AnnoPrec2_ProvColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_ProvColumn), value, Me.dt750_027.AnnoPrec2_ProvColumn.ColumnName)
    		End Set
    	End Property

	End Class


End Class
