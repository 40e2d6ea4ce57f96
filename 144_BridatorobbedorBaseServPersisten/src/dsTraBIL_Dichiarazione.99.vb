Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
	Partial Public Class _BIL_008Row
		Inherits DataRowBase
		
		''' <summary>
		''' The getter reads the raw column value through the row indexer. It passes that value to
		''' GetFieldlong with the column name and a False sign flag. The setter writes through
		''' SetField with the same column and name. Every Long and Decimal property here repeats
		''' this shape and differs only in the column, so a change to the pattern must be made in
		''' each one.
		''' </summary>
		Public Property DedEscluseIrap() As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.DedEscluseIrapColumn), Me.dtBIL_008.DedEscluseIrapColumn.ColumnName, False)
			End Get
			Set
                ' The setter has no sign flag. Any sign handling applied by a read with True is
                ' not mirrored by this code when the value is written back.
                SetField(Me(Me.dtBIL_008.DedEscluseIrapColumn), value, Me.dtBIL_008.DedEscluseIrapColumn.ColumnName)
			End Set
		End Property
		
		''' <summary>
		''' VB allows a parameterless property and a parameterised ReadOnly property to share a
		''' name. The flag goes unchanged to GetFieldlong, so DedEscluseIrap(False) returns exactly
		''' what DedEscluseIrap returns. Only True can give a different result, and the helper, not
		''' this row, decides what happens to the sign.
		''' </summary>
		Public ReadOnly Property DedEscluseIrap(ByVal bolNegative As Boolean) As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.DedEscluseIrapColumn), Me.dtBIL_008.DedEscluseIrapColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property TotDedIrap() As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDedIrapColumn), Me.dtBIL_008.TotDedIrapColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.TotDedIrapColumn), value, Me.dtBIL_008.TotDedIrapColumn.ColumnName)
			End Set
		End Property
		
		''' <summary>
		''' This is the same sign-flag overload as DedEscluseIrap(bolNegative), bound to
		''' TotDedIrapColumn.
		''' </summary>
		Public ReadOnly Property TotDedIrap(ByVal bolNegative As Boolean) As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDedIrapColumn), Me.dtBIL_008.TotDedIrapColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property TotIres() As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotIresColumn), Me.dtBIL_008.TotIresColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.TotIresColumn), value, Me.dtBIL_008.TotIresColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property TotIres(ByVal bolNegative As Boolean) As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotIresColumn), Me.dtBIL_008.TotIresColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property TotIrap() As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotIrapColumn), Me.dtBIL_008.TotIrapColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.TotIrapColumn), value, Me.dtBIL_008.TotIrapColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property TotIrap(ByVal bolNegative As Boolean) As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotIrapColumn), Me.dtBIL_008.TotIrapColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property UtPerdEsPrecIres() As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.UtPerdEsPrecIresColumn), Me.dtBIL_008.UtPerdEsPrecIresColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.UtPerdEsPrecIresColumn), value, Me.dtBIL_008.UtPerdEsPrecIresColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property UtPerdEsPrecIres(ByVal bolNegative As Boolean) As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.UtPerdEsPrecIresColumn), Me.dtBIL_008.UtPerdEsPrecIresColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property AltreVarIres() As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.AltreVarIresColumn), Me.dtBIL_008.AltreVarIresColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.AltreVarIresColumn), value, Me.dtBIL_008.AltreVarIresColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property AltreVarIres(ByVal bolNegative As Boolean) As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.AltreVarIresColumn), Me.dtBIL_008.AltreVarIresColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property AltreDedIrap() As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.AltreDedIrapColumn), Me.dtBIL_008.AltreDedIrapColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.AltreDedIrapColumn), value, Me.dtBIL_008.AltreDedIrapColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property AltreDedIrap(ByVal bolNegative As Boolean) As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.AltreDedIrapColumn), Me.dtBIL_008.AltreDedIrapColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property TotImpFiscIres() As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotImpFiscIresColumn), Me.dtBIL_008.TotImpFiscIresColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.TotImpFiscIresColumn), value, Me.dtBIL_008.TotImpFiscIresColumn.ColumnName)
			End Set
		End Property
		
		''' <summary>
		''' The overload passes the flag through. With False it equals TotImpFiscIres.
		''' </summary>
		Public ReadOnly Property TotImpFiscIres(ByVal bolNegative As Boolean) As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotImpFiscIresColumn), Me.dtBIL_008.TotImpFiscIresColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property TotImpFiscIrap() As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotImpFiscIrapColumn), Me.dtBIL_008.TotImpFiscIrapColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.TotImpFiscIrapColumn), value, Me.dtBIL_008.TotImpFiscIrapColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property TotImpFiscIrap(ByVal bolNegative As Boolean) As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotImpFiscIrapColumn), Me.dtBIL_008.TotImpFiscIrapColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property TotImpReddIres() As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotImpReddIresColumn), Me.dtBIL_008.TotImpReddIresColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.TotImpReddIresColumn), value, Me.dtBIL_008.TotImpReddIresColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property TotImpReddIres(ByVal bolNegative As Boolean) As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotImpReddIresColumn), Me.dtBIL_008.TotImpReddIresColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property TotImpReddIrap() As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotImpReddIrapColumn), Me.dtBIL_008.TotImpReddIrapColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.TotImpReddIrapColumn), value, Me.dtBIL_008.TotImpReddIrapColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property TotImpReddIrap(ByVal bolNegative As Boolean) As Long
			Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotImpReddIrapColumn), Me.dtBIL_008.TotImpReddIrapColumn.ColumnName, bolNegative)
			End Get
		End Property
		''' <summary>
		''' Rate columns are Decimal and go through GetFieldDec, while the amount columns above are
		''' Long and go through GetFieldlong. The split between a False getter and a bolNegative
		''' overload is the same for both.
		''' </summary>
		Public Property AliqIresCorr() As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqIresCorrColumn), Me.dtBIL_008.AliqIresCorrColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.AliqIresCorrColumn), value, Me.dtBIL_008.AliqIresCorrColumn.ColumnName)
			End Set
		End Property
		
		''' <summary>
		''' This passes bolNegative straight to GetFieldDec. With False it returns the same value as
		''' AliqIresCorr.
		''' </summary>
		Public ReadOnly Property AliqIresCorr(ByVal bolNegative As Boolean) As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqIresCorrColumn), Me.dtBIL_008.AliqIresCorrColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property AliqDiffPermCorr() As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqDiffPermCorrColumn), Me.dtBIL_008.AliqDiffPermCorrColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.AliqDiffPermCorrColumn), value, Me.dtBIL_008.AliqDiffPermCorrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property AliqDiffPermCorr(ByVal bolNegative As Boolean) As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqDiffPermCorrColumn), Me.dtBIL_008.AliqDiffPermCorrColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property AliqDiffTempImpCorr() As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqDiffTempImpCorrColumn), Me.dtBIL_008.AliqDiffTempImpCorrColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.AliqDiffTempImpCorrColumn), value, Me.dtBIL_008.AliqDiffTempImpCorrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property AliqDiffTempImpCorr(ByVal bolNegative As Boolean) As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqDiffTempImpCorrColumn), Me.dtBIL_008.AliqDiffTempImpCorrColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property AliqDiffTempDedCorr() As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqDiffTempDedCorrColumn), Me.dtBIL_008.AliqDiffTempDedCorrColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.AliqDiffTempDedCorrColumn), value, Me.dtBIL_008.AliqDiffTempDedCorrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property AliqDiffTempDedCorr(ByVal bolNegative As Boolean) As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqDiffTempDedCorrColumn), Me.dtBIL_008.AliqDiffTempDedCorrColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property AliqUtiPerdCorr() As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqUtiPerdCorrColumn), Me.dtBIL_008.AliqUtiPerdCorrColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.AliqUtiPerdCorrColumn), value, Me.dtBIL_008.AliqUtiPerdCorrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property AliqUtiPerdCorr(ByVal bolNegative As Boolean) As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqUtiPerdCorrColumn), Me.dtBIL_008.AliqUtiPerdCorrColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property AliqAbbattiCorr() As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqAbbattiCorrColumn), Me.dtBIL_008.AliqAbbattiCorrColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.AliqAbbattiCorrColumn), value, Me.dtBIL_008.AliqAbbattiCorrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property AliqAbbattiCorr(ByVal bolNegative As Boolean) As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqAbbattiCorrColumn), Me.dtBIL_008.AliqAbbattiCorrColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property AliqEffIresCorr() As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqEffIresCorrColumn), Me.dtBIL_008.AliqEffIresCorrColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.AliqEffIresCorrColumn), value, Me.dtBIL_008.AliqEffIresCorrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property AliqEffIresCorr(ByVal bolNegative As Boolean) As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqEffIresCorrColumn), Me.dtBIL_008.AliqEffIresCorrColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property AliqIresPrec() As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqIresPrecColumn), Me.dtBIL_008.AliqIresPrecColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.AliqIresPrecColumn), value, Me.dtBIL_008.AliqIresPrecColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property AliqIresPrec(ByVal bolNegative As Boolean) As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqIresPrecColumn), Me.dtBIL_008.AliqIresPrecColumn.ColumnName, bolNegative)
			End Get
		End Property
		''' <summary>
		''' Short columns have no sign-aware overload, and GetFieldShort takes no bolNegative
		''' argument. Callers cannot ask for sign handling on this column.
		''' </summary>
		Public Property CalcAliqIresPrec() As Short
			Get
                Return GetFieldShort(Me(Me.dtBIL_008.CalcAliqIresPrecColumn), Me.dtBIL_008.CalcAliqIresPrecColumn.ColumnName)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.CalcAliqIresPrecColumn), value, Me.dtBIL_008.CalcAliqIresPrecColumn.ColumnName)
			End Set
		End Property
		Public Property AliqDiffPermPrec() As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqDiffPermPrecColumn), Me.dtBIL_008.AliqDiffPermPrecColumn.ColumnName, False)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.AliqDiffPermPrecColumn), value, Me.dtBIL_008.AliqDiffPermPrecColumn.ColumnName)
			End Set
		End Property
		
		''' <summary>
		''' This is a sign-flag overload for a Decimal column. With False it matches
		''' AliqDiffPermPrec.
		''' </summary>
		Public ReadOnly Property AliqDiffPermPrec(ByVal bolNegative As Boolean) As Decimal
			Get
                Return GetFieldDec(Me(Me.dtBIL_008.AliqDiffPermPrecColumn), Me.dtBIL_008.AliqDiffPermPrecColumn.ColumnName, bolNegative)
			End Get
		End Property
		''' <summary>
		''' Like CalcAliqIresPrec, this is a Short column read with no sign flag and with no
		''' parameterised overload.
		''' </summary>
		Public Property FlagAliqDiffPermPrec() As Short
			Get
                Return GetFieldShort(Me(Me.dtBIL_008.FlagAliqDiffPermPrecColumn), Me.dtBIL_008.FlagAliqDiffPermPrecColumn.ColumnName)
			End Get
			Set
                SetField(Me(Me.dtBIL_008.FlagAliqDiffPermPrecColumn), value, Me.dtBIL_008.FlagAliqDiffPermPrecColumn.ColumnName)
			End Set
		End Property
		
	End Class
	
End Class
