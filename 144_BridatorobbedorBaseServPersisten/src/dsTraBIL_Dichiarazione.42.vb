Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_005Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each amount has two accessors. This read/write property always passes False as the sign
        ''' option. The overload that takes bolNegative passes the caller's choice through. Only
        ''' this parameterless form can be assigned.
        ''' </summary>
        Public Property CreSottoValCont() As Long
            Get
                ' The getter hands over both the current cell value and the column name, so the
                ' column object and bridator name must stay consistent in the typed table.
                Return Me.GetFieldlong(Me(dtBIL_005.CreSottoValContColumn), dtBIL_005.CreSottoValContColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' With Option Strict Off, a Double assigned here is converted implicitly with
                ' banker's rounding, so 2.5 is stored as 2 and 3.5 as 4. A value outside the Int64
                ' range raises OverflowException before SetField is reached.
                Me.SetField(Me(dtBIL_005.CreSottoValContColumn), Value, dtBIL_005.CreSottoValContColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload is read-only, so the sign option affects reading only. Writes always go
        ''' through the parameterless property, which has no sign option.
        ''' </summary>
        Public ReadOnly Property CreSottoValCont(ByVal bolNegative As Boolean) As Long
            Get
                ' This is the same column as the parameterless getter above. The only difference
                ' is that the caller's bolNegative flag replaces the fixed False.
                Return Me.GetFieldlong(Me(dtBIL_005.CreSottoValContColumn), dtBIL_005.CreSottoValContColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' CreSottoFair and the two AlTitoli pairs below follow the same two-accessor pattern. Keep
        ''' the paired getters on the same column when renaming one of them.
        ''' </summary>
        Public Property CreSottoFair() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CreSottoFairColumn), dtBIL_005.CreSottoFairColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CreSottoFairColumn), Value, dtBIL_005.CreSottoFairColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreSottoFair(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CreSottoFairColumn), dtBIL_005.CreSottoFairColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AlTitoliValCont() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.AlTitoliValContColumn), dtBIL_005.AlTitoliValContColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.AlTitoliValContColumn), Value, dtBIL_005.AlTitoliValContColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AlTitoliValCont(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.AlTitoliValContColumn), dtBIL_005.AlTitoliValContColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AlTitoliFair() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.AlTitoliFairColumn), dtBIL_005.AlTitoliFairColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.AlTitoliFairColumn), Value, dtBIL_005.AlTitoliFairColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AlTitoliFair(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.AlTitoliFairColumn), dtBIL_005.AlTitoliFairColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Text columns are read with GetFieldString, which takes no sign option, so they have no
        ''' bolNegative overload.
        ''' </summary>
        Public Property CommentoValImmoFin() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_005.CommentoValImmoFinColumn), dtBIL_005.CommentoValImmoFinColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dtBIL_005.CommentoValImmoFinColumn), Value, dtBIL_005.CommentoValImmoFinColumn.ColumnName)
            End Set
        End Property
        Public Property CommentoImmoFin() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_005.CommentoImmoFinColumn), dtBIL_005.CommentoImmoFinColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dtBIL_005.CommentoImmoFinColumn), Value, dtBIL_005.CommentoImmoFinColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' IntroC and IntroCI are free text stored on the row like the commentary fields. They hold
        ''' no amounts.
        ''' </summary>
        Public Property IntroC() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_005.IntroCColumn), dtBIL_005.IntroCColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dtBIL_005.IntroCColumn), Value, dtBIL_005.IntroCColumn.ColumnName)
            End Set
        End Property
        Public Property IntroCI() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_005.IntroCIColumn), dtBIL_005.IntroCIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dtBIL_005.IntroCIColumn), Value, dtBIL_005.IntroCIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' CI1 to CI5 each pair with a separate Var column. Both are stored values, and neither is
        ''' computed from the other here.
        ''' </summary>
        Public Property CI1() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI1Column), dtBIL_005.CI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CI1Column), Value, dtBIL_005.CI1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CI1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI1Column), dtBIL_005.CI1Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The variation is read from bridator own column. It is not recalculated from CI1, so updating
        ''' CI1 leaves CI1Var unchanged unless the caller sets it too.
        ''' </summary>
        Public Property CI1Var() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI1VarColumn), dtBIL_005.CI1VarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CI1VarColumn), Value, dtBIL_005.CI1VarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CI1Var(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI1VarColumn), dtBIL_005.CI1VarColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CI2() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI2Column), dtBIL_005.CI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CI2Column), Value, dtBIL_005.CI2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CI2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI2Column), dtBIL_005.CI2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CI2Var() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI2VarColumn), dtBIL_005.CI2VarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CI2VarColumn), Value, dtBIL_005.CI2VarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CI2Var(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI2VarColumn), dtBIL_005.CI2VarColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CI3() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI3Column), dtBIL_005.CI3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CI3Column), Value, dtBIL_005.CI3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CI3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI3Column), dtBIL_005.CI3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CI3Var() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI3VarColumn), dtBIL_005.CI3VarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CI3VarColumn), Value, dtBIL_005.CI3VarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CI3Var(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI3VarColumn), dtBIL_005.CI3VarColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CI4() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI4Column), dtBIL_005.CI4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CI4Column), Value, dtBIL_005.CI4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI4Column), dtBIL_005.CI4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CI4Var() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI4VarColumn), dtBIL_005.CI4VarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CI4VarColumn), Value, dtBIL_005.CI4VarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CI4Var(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI4VarColumn), dtBIL_005.CI4VarColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CI5() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI5Column), dtBIL_005.CI5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CI5Column), Value, dtBIL_005.CI5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CI5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI5Column), dtBIL_005.CI5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CI5Var() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI5VarColumn), dtBIL_005.CI5VarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CI5VarColumn), Value, dtBIL_005.CI5VarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CI5Var(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CI5VarColumn), dtBIL_005.CI5VarColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' CI is a stored column like the others. This class does not derive it from CI1 to CI5, so
        ''' any total has to be written explicitly.
        ''' </summary>
        Public Property CI() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CIColumn), dtBIL_005.CIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CIColumn), Value, dtBIL_005.CIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CI(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CIColumn), dtBIL_005.CIColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' CIVar is likewise stored, not computed from CI1Var to CI5Var.
        ''' </summary>
        Public Property CIVar() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CIVarColumn), dtBIL_005.CIVarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CIVarColumn), Value, dtBIL_005.CIVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CIVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CIVarColumn), dtBIL_005.CIVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' CommentoCI is plain text with no sign option, like the other commentary fields.
        ''' </summary>
        Public Property CommentoCI() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_005.CommentoCIColumn), dtBIL_005.CommentoCIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dtBIL_005.CommentoCIColumn), Value, dtBIL_005.CommentoCIColumn.ColumnName)
            End Set
        End Property
        Public Property IntroCII() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_005.IntroCIIColumn), dtBIL_005.IntroCIIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dtBIL_005.IntroCIIColumn), Value, dtBIL_005.IntroCIIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Despite the Var suffix, IntroCIIVar is a text column read with GetFieldString. The
        ''' amount variations such as CII1Var are Long.
        ''' </summary>
        Public Property IntroCIIVar() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_005.IntroCIIVarColumn), dtBIL_005.IntroCIIVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dtBIL_005.IntroCIIVarColumn), Value, dtBIL_005.IntroCIIVarColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' CII1 and CII1Var repeat the CI pattern: a read/write property with the sign fixed to
        ''' False, plus a read-only overload that takes bolNegative.
        ''' </summary>
        Public Property CII1() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CII1Column), dtBIL_005.CII1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CII1Column), Value, dtBIL_005.CII1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CII1Column), dtBIL_005.CII1Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This is stored separately from CII1. Changing one does not update the other.
        ''' </summary>
        Public Property CII1Var() As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CII1VarColumn), dtBIL_005.CII1VarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dtBIL_005.CII1VarColumn), Value, dtBIL_005.CII1VarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII1Var(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dtBIL_005.CII1VarColumn), dtBIL_005.CII1VarColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
