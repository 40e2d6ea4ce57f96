Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_027
	Inherits DataSetBase

	Partial Public Class _750_027Row
		Inherits DataRowBase

#Region "Proprieta'"

		''' <summary>
		''' Accesso in READ alla colonna PerdRH_Z (NUMERO)
		''' </summary>
		Public Property PerdRH_Z() As Long
			Get
				' The default read always passes False as the signed-read flag; use the overload
				' taking bolNegative to pass another value.
				Return GetFieldlong(Me(dt750_027.PerdRH_ZColumn), dt750_027.PerdRH_ZColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.PerdRH_ZColumn), value, dt750_027.PerdRH_ZColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Reads the same PerdRH_Z column as the property above. The only difference is that it
		''' forwards the caller's flag to GetFieldlong instead of False.
		''' </summary>
		Public ReadOnly Property PerdRH_Z(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.PerdRH_ZColumn), dt750_027.PerdRH_ZColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna PerdRE (NUMERO)
		''' </summary>
		Public Property PerdRE() As Long
			Get
				Return GetFieldlong(Me(dt750_027.PerdREColumn), dt750_027.PerdREColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.PerdREColumn), value, dt750_027.PerdREColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for PerdRE that forwards bolNegative to GetFieldlong instead of the fixed
		''' False.
		''' </summary>
		Public ReadOnly Property PerdRE(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.PerdREColumn), dt750_027.PerdREColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna PerdRHDiCuiIll_Z (NUMERO)
		''' </summary>
		Public Property PerdRHDiCuiIll_Z() As Long
			Get
				Return GetFieldlong(Me(dt750_027.PerdRHDiCuiIll_ZColumn), dt750_027.PerdRHDiCuiIll_ZColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.PerdRHDiCuiIll_ZColumn), value, dt750_027.PerdRHDiCuiIll_ZColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for PerdRHDiCuiIll_Z that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property PerdRHDiCuiIll_Z(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.PerdRHDiCuiIll_ZColumn), dt750_027.PerdRHDiCuiIll_ZColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134TraspStrada (STRINGA)
		''' Possibilita' di memorizzare un valore di lunghezza MAX 6 caratteri
		''' </summary>
		Public Property S134TraspStrada() As String
			Get
				Return GetFieldString(Me(dt750_027.S134TraspStradaColumn), dt750_027.S134TraspStradaColumn.ColumnName)
			End Get
			Set
				SetField(Of String)(Me(dt750_027.S134TraspStradaColumn), value, dt750_027.S134TraspStradaColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134LimDed (NUMERO)
		''' </summary>
		Public Property S134LimDed() As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134LimDedColumn), dt750_027.S134LimDedColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.S134LimDedColumn), value, dt750_027.S134LimDedColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for S134LimDed that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property S134LimDed(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134LimDedColumn), dt750_027.S134LimDedColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134TotDip (NUMERO)
		''' </summary>
		Public Property S134TotDip() As Short
			Get
				' GetFieldShort takes no signed-read flag, so the Short columns S134TotDip,
				' S134GG, Calc_Estero and R1_QuaRifEst have no bolNegative overload.
				Return GetFieldShort(Me(dt750_027.S134TotDipColumn), dt750_027.S134TotDipColumn.ColumnName)
			End Get
			Set
				SetField(Of Short)(Me(dt750_027.S134TotDipColumn), value, dt750_027.S134TotDipColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134GG (NUMERO)
		''' </summary>
		Public Property S134GG() As Short
			Get
				Return GetFieldShort(Me(dt750_027.S134GGColumn), dt750_027.S134GGColumn.ColumnName)
			End Get
			Set
				SetField(Of Short)(Me(dt750_027.S134GGColumn), value, dt750_027.S134GGColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134LimMaxDed (NUMERO)
		''' </summary>
		Public Property S134LimMaxDed() As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134LimMaxDedColumn), dt750_027.S134LimMaxDedColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.S134LimMaxDedColumn), value, dt750_027.S134LimMaxDedColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for S134LimMaxDed that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property S134LimMaxDed(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134LimMaxDedColumn), dt750_027.S134LimMaxDedColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134TotRedEsFruito (NUMERO)
		''' </summary>
		Public Property S134TotRedEsFruito() As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134TotRedEsFruitoColumn), dt750_027.S134TotRedEsFruitoColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.S134TotRedEsFruitoColumn), value, dt750_027.S134TotRedEsFruitoColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for S134TotRedEsFruito that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property S134TotRedEsFruito(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134TotRedEsFruitoColumn), dt750_027.S134TotRedEsFruitoColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S134LimMaxDedRes (NUMERO)
		''' </summary>
		Public Property S134LimMaxDedRes() As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134LimMaxDedResColumn), dt750_027.S134LimMaxDedResColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.S134LimMaxDedResColumn), value, dt750_027.S134LimMaxDedResColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for S134LimMaxDedRes that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property S134LimMaxDedRes(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.S134LimMaxDedResColumn), dt750_027.S134LimMaxDedResColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna S411 (NUMERO)
		''' </summary>
		Public Property S411() As Long
			Get
				Return GetFieldlong(Me(dt750_027.S411Column), dt750_027.S411Column.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.S411Column), value, dt750_027.S411Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for S411 that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property S411(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.S411Column), dt750_027.S411Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna Calc_Estero (NUMERO)
		''' Possibilita' di memorizzare valori strettamente compresi tra 0 e 1
		''' </summary>
		Public Property Calc_Estero() As Short
			Get
				' Reading applies no range check. Only the setter limits the value to 0 or 1.
				Return GetFieldShort(Me(dt750_027.Calc_EsteroColumn), dt750_027.Calc_EsteroColumn.ColumnName)
			End Get
			Set
				' The check is a substring search in "0|1", and a Short's text never contains "|",
				' so only 0 and 1 match; 10 or -1 are refused because "10" and "-1" do not occur
				' in the string.
				If (Not ("0|1".Contains(value.ToString))) Then
					' A refused value is not written: the row keeps bridator previous Calc_Estero, no
					' exception reaches the caller, and the modal message box blocks until it is
					' dismissed.
					MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Estero della tabella 750_027", value.ToString))
				Else
					' Reached only after the check, so this property never writes a value other
					' than 0 or 1 to Calc_Estero.
					SetField(Of Short)(Me(dt750_027.Calc_EsteroColumn), value, dt750_027.Calc_EsteroColumn.ColumnName)
				End If
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_Anno (STRINGA)
		''' Possibilita' di memorizzare un valore di lunghezza MAX 1 caratteri
		''' </summary>
		Public Property R1_Anno() As String
			Get
				Return GetFieldString(Me(dt750_027.R1_AnnoColumn), dt750_027.R1_AnnoColumn.ColumnName)
			End Get
			Set
				SetField(Of String)(Me(dt750_027.R1_AnnoColumn), value, dt750_027.R1_AnnoColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_CodEst (STRINGA)
		''' Possibilita' di memorizzare un valore di lunghezza MAX 6 caratteri
		''' </summary>
		Public Property R1_CodEst() As String
			Get
				Return GetFieldString(Me(dt750_027.R1_CodEstColumn), dt750_027.R1_CodEstColumn.ColumnName)
			End Get
			Set
				SetField(Of String)(Me(dt750_027.R1_CodEstColumn), value, dt750_027.R1_CodEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_RedEst (NUMERO)
		''' </summary>
		Public Property R1_RedEst() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_RedEstColumn), dt750_027.R1_RedEstColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R1_RedEstColumn), value, dt750_027.R1_RedEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R1_RedEst that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R1_RedEst(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_RedEstColumn), dt750_027.R1_RedEstColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_ImpEst (NUMERO)
		''' </summary>
		Public Property R1_ImpEst() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_ImpEstColumn), dt750_027.R1_ImpEstColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R1_ImpEstColumn), value, dt750_027.R1_ImpEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R1_ImpEst that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R1_ImpEst(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_ImpEstColumn), dt750_027.R1_ImpEstColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_FigEst (NUMERO)
		''' </summary>
		Public Property R1_FigEst() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_FigEstColumn), dt750_027.R1_FigEstColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R1_FigEstColumn), value, dt750_027.R1_FigEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R1_FigEst that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R1_FigEst(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_FigEstColumn), dt750_027.R1_FigEstColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_ImpFig (NUMERO)
		''' </summary>
		Public Property R1_ImpFig() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_ImpFigColumn), dt750_027.R1_ImpFigColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R1_ImpFigColumn), value, dt750_027.R1_ImpFigColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R1_ImpFig that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R1_ImpFig(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R1_ImpFigColumn), dt750_027.R1_ImpFigColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R1_QuaRifEst (NUMERO)
		''' Possibilita' di memorizzare valori strettamente compresi tra 0 e 8
		''' </summary>
		Public Property R1_QuaRifEst() As Short
			Get
				' Reading applies no range check. Only the setter limits the value to the digits 0
				' to 8.
				Return GetFieldShort(Me(dt750_027.R1_QuaRifEstColumn), dt750_027.R1_QuaRifEstColumn.ColumnName)
			End Get
			Set
				' This uses the same substring test, so only the single digits 0 to 8 pass; 9, 10
				' or any negative value is refused.
				If (Not ("0|1|2|3|4|5|6|7|8".Contains(value.ToString))) Then
					' A refused value leaves the stored R1_QuaRifEst unchanged and raises no
					' error, so the caller cannot tell from the setter whether the write happened.
					MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R1_QuaRifEst della tabella 750_027", value.ToString))
				Else
					SetField(Of Short)(Me(dt750_027.R1_QuaRifEstColumn), value, dt750_027.R1_QuaRifEstColumn.ColumnName)
				End If
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R2_Anno (STRINGA)
		''' Possibilita' di memorizzare un valore di lunghezza MAX 1 caratteri
		''' </summary>
		Public Property R2_Anno() As String
			Get
				Return GetFieldString(Me(dt750_027.R2_AnnoColumn), dt750_027.R2_AnnoColumn.ColumnName)
			End Get
			Set
				SetField(Of String)(Me(dt750_027.R2_AnnoColumn), value, dt750_027.R2_AnnoColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R2_CodEst (STRINGA)
		''' Possibilita' di memorizzare un valore di lunghezza MAX 6 caratteri
		''' </summary>
		Public Property R2_CodEst() As String
			Get
				Return GetFieldString(Me(dt750_027.R2_CodEstColumn), dt750_027.R2_CodEstColumn.ColumnName)
			End Get
			Set
				SetField(Of String)(Me(dt750_027.R2_CodEstColumn), value, dt750_027.R2_CodEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R2_RedEst (NUMERO)
		''' </summary>
		Public Property R2_RedEst() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_RedEstColumn), dt750_027.R2_RedEstColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R2_RedEstColumn), value, dt750_027.R2_RedEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R2_RedEst that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R2_RedEst(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_RedEstColumn), dt750_027.R2_RedEstColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R2_ImpEst (NUMERO)
		''' </summary>
		Public Property R2_ImpEst() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_ImpEstColumn), dt750_027.R2_ImpEstColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R2_ImpEstColumn), value, dt750_027.R2_ImpEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R2_ImpEst that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R2_ImpEst(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_ImpEstColumn), dt750_027.R2_ImpEstColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R2_FigEst (NUMERO)
		''' </summary>
		Public Property R2_FigEst() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_FigEstColumn), dt750_027.R2_FigEstColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R2_FigEstColumn), value, dt750_027.R2_FigEstColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R2_FigEst that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R2_FigEst(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_FigEstColumn), dt750_027.R2_FigEstColumn.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' Accesso in READ alla colonna R2_ImpFig (NUMERO)
		''' </summary>
		Public Property R2_ImpFig() As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_ImpFigColumn), dt750_027.R2_ImpFigColumn.ColumnName, False)
			End Get
			Set
				SetField(Of Long)(Me(dt750_027.R2_ImpFigColumn), value, dt750_027.R2_ImpFigColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Overload for R2_ImpFig that forwards bolNegative instead of False.
		''' </summary>
		Public ReadOnly Property R2_ImpFig(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_027.R2_ImpFigColumn), dt750_027.R2_ImpFigColumn.ColumnName, bolNegative)
			End Get
		End Property

#End Region

	End Class


End Class
