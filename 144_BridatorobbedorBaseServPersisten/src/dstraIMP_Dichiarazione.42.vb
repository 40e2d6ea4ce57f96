Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each amount comes as a pair. This parameterless property reads with the negative option
        ''' fixed to False and is the only form that can be assigned; the overload below takes the
        ''' flag from the caller.
        ''' </summary>
        Public Property VarDimVal70() As Long
            Get
                ' The column object selects the cell and bridator ColumnName is passed alongside,
                ' so renaming a column in the table changes the name that GetFieldlong and
                ' SetField receive.
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal70Column), Me.dtIMP_072.VarDimVal70Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal70Column), Value, Me.dtIMP_072.VarDimVal70Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' VB overloads a property by bridator parameter list, so row.VarDimVal70(True) reads the
        ''' same column as row.VarDimVal70 and only changes the flag passed to GetFieldlong. This
        ''' form is read-only, so writes must go through the parameterless form.
        ''' </summary>
        Public ReadOnly Property VarDimVal70(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal70Column), Me.dtIMP_072.VarDimVal70Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each code field pairs with the value field of the same number, such as VarDimCod71 with
        ''' VarDimVal71. Setting one does not touch the other, so callers must keep the pair
        ''' consistent.
        ''' </summary>
        Public Property VarDimCod71() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod71Column), Me.dtIMP_072.VarDimCod71Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod71Column), Value, Me.dtIMP_072.VarDimCod71Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Amounts are Long, so they hold whole units only. With Option Strict Off an assignment
        ''' from a Double is converted implicitly with banker's rounding: 12.5 becomes 12 and 13.5
        ''' becomes 14. A value beyond the Long range raises OverflowException before SetField is
        ''' reached.
        ''' </summary>
        Public Property VarDimVal71() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal71Column), Me.dtIMP_072.VarDimVal71Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal71Column), Value, Me.dtIMP_072.VarDimVal71Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarDimVal71(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal71Column), Me.dtIMP_072.VarDimVal71Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property VarDimCod73() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod73Column), Me.dtIMP_072.VarDimCod73Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod73Column), Value, Me.dtIMP_072.VarDimCod73Column.ColumnName)
            End Set
        End Property
        Public Property VarDimVal73() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal73Column), Me.dtIMP_072.VarDimVal73Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal73Column), Value, Me.dtIMP_072.VarDimVal73Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarDimVal73(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal73Column), Me.dtIMP_072.VarDimVal73Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property VarDimCod75() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod75Column), Me.dtIMP_072.VarDimCod75Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod75Column), Value, Me.dtIMP_072.VarDimCod75Column.ColumnName)
            End Set
        End Property
        Public Property VarDimVal75() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal75Column), Me.dtIMP_072.VarDimVal75Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal75Column), Value, Me.dtIMP_072.VarDimVal75Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarDimVal75(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal75Column), Me.dtIMP_072.VarDimVal75Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property VarDimCod76() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod76Column), Me.dtIMP_072.VarDimCod76Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod76Column), Value, Me.dtIMP_072.VarDimCod76Column.ColumnName)
            End Set
        End Property
        Public Property VarDimVal76() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal76Column), Me.dtIMP_072.VarDimVal76Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal76Column), Value, Me.dtIMP_072.VarDimVal76Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarDimVal76(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal76Column), Me.dtIMP_072.VarDimVal76Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property VarDimCod77() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod77Column), Me.dtIMP_072.VarDimCod77Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod77Column), Value, Me.dtIMP_072.VarDimCod77Column.ColumnName)
            End Set
        End Property
        Public Property VarDimVal77() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal77Column), Me.dtIMP_072.VarDimVal77Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal77Column), Value, Me.dtIMP_072.VarDimVal77Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarDimVal77(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal77Column), Me.dtIMP_072.VarDimVal77Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property VarDimCod78() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod78Column), Me.dtIMP_072.VarDimCod78Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod78Column), Value, Me.dtIMP_072.VarDimCod78Column.ColumnName)
            End Set
        End Property
        Public Property VarDimVal78() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal78Column), Me.dtIMP_072.VarDimVal78Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal78Column), Value, Me.dtIMP_072.VarDimVal78Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarDimVal78(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal78Column), Me.dtIMP_072.VarDimVal78Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property VarDimCod99() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod99Column), Me.dtIMP_072.VarDimCod99Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtIMP_072.VarDimCod99Column), Value, Me.dtIMP_072.VarDimCod99Column.ColumnName)
            End Set
        End Property
        Public Property VarDimVal99() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal99Column), Me.dtIMP_072.VarDimVal99Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimVal99Column), Value, Me.dtIMP_072.VarDimVal99Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarDimVal99(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal99Column), Me.dtIMP_072.VarDimVal99Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' AltreVarDimTOT is stored, not derived. This property neither sums the VarDimVal entries
        ''' nor refreshes VarDimTOT or SommaAlg, so whoever changes an entry must set the totals as
        ''' well.
        ''' </summary>
        Public Property AltreVarDimTOT() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.AltreVarDimTOTColumn), Me.dtIMP_072.AltreVarDimTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.AltreVarDimTOTColumn), Value, Me.dtIMP_072.AltreVarDimTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltreVarDimTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.AltreVarDimTOTColumn), Me.dtIMP_072.AltreVarDimTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' VarDimTOT is read back exactly as it was last stored; a stale value stays stale until it
        ''' is assigned again.
        ''' </summary>
        Public Property VarDimTOT() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimTOTColumn), Me.dtIMP_072.VarDimTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.VarDimTOTColumn), Value, Me.dtIMP_072.VarDimTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarDimTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimTOTColumn), Me.dtIMP_072.VarDimTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' No arithmetic happens in this accessor, so SommaAlg holds whatever figure the last
        ''' caller assigned, whatever the entries currently contain.
        ''' </summary>
        Public Property SommaAlg() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.SommaAlgColumn), Me.dtIMP_072.SommaAlgColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.SommaAlgColumn), Value, Me.dtIMP_072.SommaAlgColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SommaAlg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.SommaAlgColumn), Me.dtIMP_072.SommaAlgColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S100_c2 is declared before S100_c1. Each accessor resolves bridator column by the column
        ''' object rather than by position, so the order of properties here says nothing about
        ''' column order in the table.
        ''' </summary>
        Public Property S100_c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.S100_c2Column), Me.dtIMP_072.S100_c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.S100_c2Column), Value, Me.dtIMP_072.S100_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S100_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.S100_c2Column), Me.dtIMP_072.S100_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S100_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.S100_c1Column), Me.dtIMP_072.S100_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.S100_c1Column), Value, Me.dtIMP_072.S100_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S100_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.S100_c1Column), Me.dtIMP_072.S100_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddPartAltro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddPartAltroColumn), Me.dtIMP_072.ReddPartAltroColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.ReddPartAltroColumn), Value, Me.dtIMP_072.ReddPartAltroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddPartAltro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddPartAltroColumn), Me.dtIMP_072.ReddPartAltroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RedPartAltroMin() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.RedPartAltroMinColumn), Me.dtIMP_072.RedPartAltroMinColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.RedPartAltroMinColumn), Value, Me.dtIMP_072.RedPartAltroMinColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RedPartAltroMin(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.RedPartAltroMinColumn), Me.dtIMP_072.RedPartAltroMinColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' ReddPart_c1 to ReddPart_c3 follow the same pattern: each setter writes only bridator own
        ''' column, and each read overload differs from the plain getter only in the flag handed to
        ''' GetFieldlong.
        ''' </summary>
        Public Property ReddPart_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddPart_c1Column), Me.dtIMP_072.ReddPart_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.ReddPart_c1Column), Value, Me.dtIMP_072.ReddPart_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddPart_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddPart_c1Column), Me.dtIMP_072.ReddPart_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddPart_c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddPart_c2Column), Me.dtIMP_072.ReddPart_c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.ReddPart_c2Column), Value, Me.dtIMP_072.ReddPart_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddPart_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddPart_c2Column), Me.dtIMP_072.ReddPart_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddPart_c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddPart_c3Column), Me.dtIMP_072.ReddPart_c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dtIMP_072.ReddPart_c3Column), Value, Me.dtIMP_072.ReddPart_c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddPart_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.ReddPart_c3Column), Me.dtIMP_072.ReddPart_c3Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
End Class
