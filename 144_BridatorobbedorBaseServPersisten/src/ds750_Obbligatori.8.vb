Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase


	Partial Public Class _750_027Row
		Inherits DataRowBase
		
		''' <summary>
		''' Each Long amount is read with GetFieldLong and written with SetField on the row's value
		''' for that column. The column name is passed alongside the value to both helpers.
		''' </summary>
		Public Property S5PerdLim As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.S5PerdLimColumn),Me.dt750_027.S5PerdLimColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.S5PerdLimColumn), value, Me.dt750_027.S5PerdLimColumn.ColumnName)
			End Set
		End Property
		''' <summary>
		''' Read-only overload of S5PerdLim over the same column. The flag is only handed on to
		''' GetFieldLong, and nothing is ever written through this form. The same pattern repeats
		''' for every Long amount below.
		''' </summary>
		Public ReadOnly Property S5PerdLim(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.S5PerdLimColumn),Me.dt750_027.S5PerdLimColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		''' <summary>
		''' Calculation flag stored as a Short rather than a Long amount. Unlike Calc_Perd_Ires, any
		''' Short value is accepted on set.
		''' </summary>
		Public Property CalcS6PerdPiena As Short
			Get
				Return GetFieldShort(MyBase.Item(Me.dt750_027.CalcS6PerdPienaColumn),Me.dt750_027.CalcS6PerdPienaColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.CalcS6PerdPienaColumn), value, Me.dt750_027.CalcS6PerdPienaColumn.ColumnName)
			End Set
		End Property
		
		Public Property S6PerdPiena As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.S6PerdPienaColumn),Me.dt750_027.S6PerdPienaColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.S6PerdPienaColumn), value, Me.dt750_027.S6PerdPienaColumn.ColumnName)
			End Set
		End Property
		''' <summary>
		''' Same column as S6PerdPiena above. Passing True or False never changes the stored value,
		''' only what GetFieldLong returns for it.
		''' </summary>
		Public ReadOnly Property S6PerdPiena(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.S6PerdPienaColumn),Me.dt750_027.S6PerdPienaColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_MaggCorrRF As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrRFColumn),Me.dt750_027.RS_MaggCorrRFColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_MaggCorrRFColumn), value, Me.dt750_027.RS_MaggCorrRFColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_MaggCorrRF(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrRFColumn),Me.dt750_027.RS_MaggCorrRFColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_ImpostaRF As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaRFColumn),Me.dt750_027.RS_ImpostaRFColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_ImpostaRFColumn), value, Me.dt750_027.RS_ImpostaRFColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_ImpostaRF(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaRFColumn),Me.dt750_027.RS_ImpostaRFColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_MaggCorrRG As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrRGColumn),Me.dt750_027.RS_MaggCorrRGColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_MaggCorrRGColumn), value, Me.dt750_027.RS_MaggCorrRGColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_MaggCorrRG(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrRGColumn),Me.dt750_027.RS_MaggCorrRGColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_ImpostaRG As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaRGColumn),Me.dt750_027.RS_ImpostaRGColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_ImpostaRGColumn), value, Me.dt750_027.RS_ImpostaRGColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_ImpostaRG(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaRGColumn),Me.dt750_027.RS_ImpostaRGColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_MaggCorrRE As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrREColumn),Me.dt750_027.RS_MaggCorrREColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_MaggCorrREColumn), value, Me.dt750_027.RS_MaggCorrREColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_MaggCorrRE(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrREColumn),Me.dt750_027.RS_MaggCorrREColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_ImpostaRE As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaREColumn),Me.dt750_027.RS_ImpostaREColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_ImpostaREColumn), value, Me.dt750_027.RS_ImpostaREColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_ImpostaRE(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaREColumn),Me.dt750_027.RS_ImpostaREColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		''' <summary>
		''' The RQ80 pair follows the same layout as the RF, RG and RE pairs above: one surcharge
		''' column and one tax column, each with a bolNegative read overload.
		''' </summary>
		Public Property RS_MaggCorrRQ80 As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrRQ80Column),Me.dt750_027.RS_MaggCorrRQ80Column.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_MaggCorrRQ80Column), value, Me.dt750_027.RS_MaggCorrRQ80Column.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_MaggCorrRQ80(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrRQ80Column),Me.dt750_027.RS_MaggCorrRQ80Column.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_ImpostaRQ80 As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaRQ80Column),Me.dt750_027.RS_ImpostaRQ80Column.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_ImpostaRQ80Column), value, Me.dt750_027.RS_ImpostaRQ80Column.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_ImpostaRQ80(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaRQ80Column),Me.dt750_027.RS_ImpostaRQ80Column.ColumnName, bolNegative)
				End Get
		End Property
		
		''' <summary>
		''' Calculation-mode field whose setter accepts only the values 0, 1 and 2. Reading it goes
		''' through GetFieldShort without any check, so whatever the column already holds is
		''' returned as it is.
		''' </summary>
		Public Property Calc_Perd_Ires As Short
			Get
				Return GetFieldShort(MyBase.Item(Me.dt750_027.Calc_Perd_IresColumn),Me.dt750_027.Calc_Perd_IresColumn.ColumnName)
			End Get
			Set
				' If another allowed value is added here, it must also appear in the associated
				' combo box, as the message text says. With this substring test, any value longer
				' than one digit would need a different comparison.
				Dim AmmValue As String = "0|1|2" '(combo box)
				' The check is a substring search of the number's text in "0|1|2". A Short's
				' ToString has no "|", so only 0, 1 and 2 match. Values such as -1, 10 or 12 do
				' not occur in the string and are rejected.
				If Not AmmValue.Contains(value.ToString) Then
					' A rejected value raises no exception and leaves the column as it was. The
					' setter returns normally after the message box, so the caller cannot tell
					' from the call itself that nothing was stored.
					MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Perd_Ires della tabella 750_027",value.ToString))
				Else
					' Only reached for 0, 1 or 2. The other Short setters in this row, such as
					' CalcS6PerdPiena, pass their value straight to SetField with no such range
					' check.
					SetField(MyBase.Item(Me.dt750_027.Calc_Perd_IresColumn), value, Me.dt750_027.Calc_Perd_IresColumn.ColumnName)
				End If
			End Set
		End Property
		
		''' <summary>
		''' The loss amounts from here on are distinguished only by the letters in their names. They
		''' all follow the same pair of a read/write property and a read-only overload that takes
		''' bolNegative.
		''' </summary>
		Public Property Perd_RedditiD_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiD_IresColumn),Me.dt750_027.Perd_RedditiD_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RedditiD_IresColumn), value, Me.dt750_027.Perd_RedditiD_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RedditiD_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiD_IresColumn),Me.dt750_027.Perd_RedditiD_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_RedditiH_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiH_IresColumn),Me.dt750_027.Perd_RedditiH_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RedditiH_IresColumn), value, Me.dt750_027.Perd_RedditiH_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RedditiH_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiH_IresColumn),Me.dt750_027.Perd_RedditiH_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_RedditiJ_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiJ_IresColumn),Me.dt750_027.Perd_RedditiJ_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RedditiJ_IresColumn), value, Me.dt750_027.Perd_RedditiJ_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RedditiJ_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiJ_IresColumn),Me.dt750_027.Perd_RedditiJ_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_RedditiF_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiF_IresColumn),Me.dt750_027.Perd_RedditiF_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RedditiF_IresColumn), value, Me.dt750_027.Perd_RedditiF_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RedditiF_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiF_IresColumn),Me.dt750_027.Perd_RedditiF_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_RedditiG_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiG_IresColumn),Me.dt750_027.Perd_RedditiG_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RedditiG_IresColumn), value, Me.dt750_027.Perd_RedditiG_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RedditiG_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiG_IresColumn),Me.dt750_027.Perd_RedditiG_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_NoLimitF_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_NoLimitF_IresColumn),Me.dt750_027.Perd_NoLimitF_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_NoLimitF_IresColumn), value, Me.dt750_027.Perd_NoLimitF_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_NoLimitF_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_NoLimitF_IresColumn),Me.dt750_027.Perd_NoLimitF_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_NoLimitG_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_NoLimitG_IresColumn),Me.dt750_027.Perd_NoLimitG_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_NoLimitG_IresColumn), value, Me.dt750_027.Perd_NoLimitG_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_NoLimitG_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_NoLimitG_IresColumn),Me.dt750_027.Perd_NoLimitG_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_NoLimitH_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_NoLimitH_IresColumn),Me.dt750_027.Perd_NoLimitH_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_NoLimitH_IresColumn), value, Me.dt750_027.Perd_NoLimitH_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_NoLimitH_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_NoLimitH_IresColumn),Me.dt750_027.Perd_NoLimitH_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_RH_Prov_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RH_Prov_IresColumn),Me.dt750_027.Perd_RH_Prov_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RH_Prov_IresColumn), value, Me.dt750_027.Perd_RH_Prov_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RH_Prov_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RH_Prov_IresColumn),Me.dt750_027.Perd_RH_Prov_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_RH_F_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RH_F_IresColumn),Me.dt750_027.Perd_RH_F_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RH_F_IresColumn), value, Me.dt750_027.Perd_RH_F_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RH_F_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RH_F_IresColumn),Me.dt750_027.Perd_RH_F_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
	End Class
	
End Class
