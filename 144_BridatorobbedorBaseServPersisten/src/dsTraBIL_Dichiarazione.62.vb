Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
	Inherits DataSetBase
	
	Partial Public Class _BIL_006Row
		Inherits DataRowBase
		
		''' <summary>
		''' Each property passes the same column twice, once to Item for the value and once by
		''' ColumnName for the field name. When copying a property for a new column, change both
		''' references, or the value and the name will point at different columns.
		''' </summary>
		Public Property ARicla() As Long
			Get 
				' The plain getter always passes False as the last argument, so it agrees with the
				' overload below whenever that overload is called with False.
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.ARiclaColumn), Me.dtBIL_006.ARiclaColumn.ColumnName, false)
			End Get
			Set 
				' With Option Strict Off, a String or Double assigned here compiles and is
				' converted to Long at run time. A non-numeric string throws InvalidCastException,
				' and a fractional value is rounded.
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.ARiclaColumn), value, Me.dtBIL_006.ARiclaColumn.ColumnName)
			End Set
		End Property
		
		''' <summary>
		''' The flag is handed straight to GetFieldlong, which applies the sign reversal. This
		''' overload has no setter, so a value read with True must not be written back through the
		''' plain property unless the stored sign is meant to change.
		''' </summary>
		Public ReadOnly Property ARicla(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.ARiclaColumn), Me.dtBIL_006.ARiclaColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotDettAltreRis() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.TotDettAltreRisColumn), Me.dtBIL_006.TotDettAltreRisColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.TotDettAltreRisColumn), value, Me.dtBIL_006.TotDettAltreRisColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property TotDettAltreRis(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.TotDettAltreRisColumn), Me.dtBIL_006.TotDettAltreRisColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Q_TotDettAltreRis() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_TotDettAltreRisColumn), Me.dtBIL_006.Q_TotDettAltreRisColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_TotDettAltreRisColumn), value, Me.dtBIL_006.Q_TotDettAltreRisColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property Q_TotDettAltreRis(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_TotDettAltreRisColumn), Me.dtBIL_006.Q_TotDettAltreRisColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		''' <summary>
		''' The include flags are plain strings, not Boolean, and are read without a sign argument.
		''' Any allowed values are set by callers, not by this row.
		''' </summary>
		Public Property IncludiDettAIII() As String
			Get 
				Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.IncludiDettAIIIColumn), Me.dtBIL_006.IncludiDettAIIIColumn.ColumnName)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.IncludiDettAIIIColumn), value, Me.dtBIL_006.IncludiDettAIIIColumn.ColumnName)
			End Set
		End Property
		
		''' <summary>
		''' The AIII and AV groups each keep a total and a matching Q_ share as separate columns.
		''' Nothing here keeps a total and bridator share consistent, so a caller that changes one must
		''' update the other.
		''' </summary>
		Public Property TotDettAIII() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.TotDettAIIIColumn), Me.dtBIL_006.TotDettAIIIColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.TotDettAIIIColumn), value, Me.dtBIL_006.TotDettAIIIColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property TotDettAIII(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.TotDettAIIIColumn), Me.dtBIL_006.TotDettAIIIColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Q_TotDettAIII() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_TotDettAIIIColumn), Me.dtBIL_006.Q_TotDettAIIIColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_TotDettAIIIColumn), value, Me.dtBIL_006.Q_TotDettAIIIColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property Q_TotDettAIII(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_TotDettAIIIColumn), Me.dtBIL_006.Q_TotDettAIIIColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property IncludiDettAV() As String
			Get 
				Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.IncludiDettAVColumn), Me.dtBIL_006.IncludiDettAVColumn.ColumnName)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.IncludiDettAVColumn), value, Me.dtBIL_006.IncludiDettAVColumn.ColumnName)
			End Set
		End Property
		
		Public Property TotDettAV() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.TotDettAVColumn), Me.dtBIL_006.TotDettAVColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.TotDettAVColumn), value, Me.dtBIL_006.TotDettAVColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property TotDettAV(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.TotDettAVColumn), Me.dtBIL_006.TotDettAVColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Q_TotDettAV() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_TotDettAVColumn), Me.dtBIL_006.Q_TotDettAVColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_TotDettAVColumn), value, Me.dtBIL_006.Q_TotDettAVColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property Q_TotDettAV(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_TotDettAVColumn), Me.dtBIL_006.Q_TotDettAVColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		''' <summary>
		''' Memo and comment text goes through GetFieldString with no sign flag. Only the Long
		''' columns have the bolNegative overload.
		''' </summary>
		Public Property DettPN_Memo() As String
			Get 
				Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.DettPN_MemoColumn), Me.dtBIL_006.DettPN_MemoColumn.ColumnName)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.DettPN_MemoColumn), value, Me.dtBIL_006.DettPN_MemoColumn.ColumnName)
			End Set
		End Property
		
		Public Property CommentoA() As String
			Get 
				Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.CommentoAColumn), Me.dtBIL_006.CommentoAColumn.ColumnName)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.CommentoAColumn), value, Me.dtBIL_006.CommentoAColumn.ColumnName)
			End Set
		End Property
		
		Public Property IntroADisp() As String
			Get 
				Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.IntroADispColumn), Me.dtBIL_006.IntroADispColumn.ColumnName)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.IntroADispColumn), value, Me.dtBIL_006.IntroADispColumn.ColumnName)
			End Set
		End Property
		
		Public Property RicStorico() As String
			Get 
				Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.RicStoricoColumn), Me.dtBIL_006.RicStoricoColumn.ColumnName)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.RicStoricoColumn), value, Me.dtBIL_006.RicStoricoColumn.ColumnName)
			End Set
		End Property
		
		''' <summary>
		''' The reserve columns follow one pattern: Origine and Possib are text, while Quota and the
		''' Riep amounts are Long. Keep that split when adding a reserve group such as AII, so the
		''' numeric fields also get a flag overload.
		''' </summary>
		Public Property OrigineAI() As String
			Get 
				Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.OrigineAIColumn), Me.dtBIL_006.OrigineAIColumn.ColumnName)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.OrigineAIColumn), value, Me.dtBIL_006.OrigineAIColumn.ColumnName)
			End Set
		End Property
		
		Public Property PossibAI() As String
			Get 
				Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.PossibAIColumn), Me.dtBIL_006.PossibAIColumn.ColumnName)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.PossibAIColumn), value, Me.dtBIL_006.PossibAIColumn.ColumnName)
			End Set
		End Property
		
		Public Property QuotaAI() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.QuotaAIColumn), Me.dtBIL_006.QuotaAIColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.QuotaAIColumn), value, Me.dtBIL_006.QuotaAIColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property QuotaAI(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.QuotaAIColumn), Me.dtBIL_006.QuotaAIColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		''' <summary>
		''' The loss coverage (CopPerd) and other-use (Altre) summaries each have a base column plus
		''' I, II and III columns. Each one has bridator own getter, setter and signed overload, and none
		''' of them is derived from the others.
		''' </summary>
		Public Property RiepCopPerdAI() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdAIColumn), Me.dtBIL_006.RiepCopPerdAIColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdAIColumn), value, Me.dtBIL_006.RiepCopPerdAIColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property RiepCopPerdAI(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdAIColumn), Me.dtBIL_006.RiepCopPerdAIColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property RiepCopPerdIAI() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIAIColumn), Me.dtBIL_006.RiepCopPerdIAIColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdIAIColumn), value, Me.dtBIL_006.RiepCopPerdIAIColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property RiepCopPerdIAI(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIAIColumn), Me.dtBIL_006.RiepCopPerdIAIColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property RiepCopPerdIIAI() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIAIColumn), Me.dtBIL_006.RiepCopPerdIIAIColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIAIColumn), value, Me.dtBIL_006.RiepCopPerdIIAIColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property RiepCopPerdIIAI(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIAIColumn), Me.dtBIL_006.RiepCopPerdIIAIColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property RiepCopPerdIIIAI() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIIAIColumn), Me.dtBIL_006.RiepCopPerdIIIAIColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIIAIColumn), value, Me.dtBIL_006.RiepCopPerdIIIAIColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property RiepCopPerdIIIAI(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepCopPerdIIIAIColumn), Me.dtBIL_006.RiepCopPerdIIIAIColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property RiepAltreAI() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreAIColumn), Me.dtBIL_006.RiepAltreAIColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepAltreAIColumn), value, Me.dtBIL_006.RiepAltreAIColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property RiepAltreAI(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreAIColumn), Me.dtBIL_006.RiepAltreAIColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property RiepAltreIAI() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIAIColumn), Me.dtBIL_006.RiepAltreIAIColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepAltreIAIColumn), value, Me.dtBIL_006.RiepAltreIAIColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property RiepAltreIAI(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIAIColumn), Me.dtBIL_006.RiepAltreIAIColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property RiepAltreIIAI() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIIAIColumn), Me.dtBIL_006.RiepAltreIIAIColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepAltreIIAIColumn), value, Me.dtBIL_006.RiepAltreIIAIColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property RiepAltreIIAI(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIIAIColumn), Me.dtBIL_006.RiepAltreIIAIColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property RiepAltreIIIAI() As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIIIAIColumn), Me.dtBIL_006.RiepAltreIIIAIColumn.ColumnName, false)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.RiepAltreIIIAIColumn), value, Me.dtBIL_006.RiepAltreIIIAIColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property RiepAltreIIIAI(Byval bolNegative as Boolean) As Long
			Get 
				Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.RiepAltreIIIAIColumn), Me.dtBIL_006.RiepAltreIIIAIColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		''' <summary>
		''' Only the Origine column of the AII group is exposed in this part of the class. It
		''' follows the same text pattern as OrigineAI.
		''' </summary>
		Public Property OrigineAII() As String
			Get 
				Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.OrigineAIIColumn), Me.dtBIL_006.OrigineAIIColumn.ColumnName)
			End Get
			Set 
				MyBase.SetField(MyBase.Item(Me.dtBIL_006.OrigineAIIColumn), value, Me.dtBIL_006.OrigineAIIColumn.ColumnName)
			End Set
		End Property
		
	End Class
	
End Class
