Imports System.Xml.Serialization
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_006Row
        Inherits DataRowBase

        ''' <summary>
        ''' This is an amount accessor pair. This form gets and sets the stored value, and the
        ''' overload below that takes bolNegative only reads. Both use the same column, so a value
        ''' set here is what B(True) and B(False) read from.
        ''' </summary>
        Public Property B() As Long
            Get
                ' Passing False makes this getter the same as B(False). If the default ever
                ' changes, keep the two in step.
                Return GetFieldlong(Me(Me.dtBIL_006.BColumn), Me.dtBIL_006.BColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The column name is passed with the column value so the shared helper gets both.
                ' The value is a Long, so this setter can never write a null into the column.
                SetField(Me(Me.dtBIL_006.BColumn), value, Me.dtBIL_006.BColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload has no setter. A sign choice changes only how the value is returned, never
        ''' what is stored.
        ''' </summary>
        Public ReadOnly Property B(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative goes straight to the shared helper. The sign rule lives there, not
                ' here, and applies the same way to every amount property in this row.
                Return GetFieldlong(Me(Me.dtBIL_006.BColumn), Me.dtBIL_006.BColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_B() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.Q_BColumn), Me.dtBIL_006.Q_BColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.Q_BColumn), value, Me.dtBIL_006.Q_BColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_B(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.Q_BColumn), Me.dtBIL_006.Q_BColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AccaB() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AccaBColumn), Me.dtBIL_006.AccaBColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.AccaBColumn), value, Me.dtBIL_006.AccaBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AccaB(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AccaBColumn), Me.dtBIL_006.AccaBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property UtiB() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.UtiBColumn), Me.dtBIL_006.UtiBColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.UtiBColumn), value, Me.dtBIL_006.UtiBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property UtiB(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.UtiBColumn), Me.dtBIL_006.UtiBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreVarB() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AltreVarBColumn), Me.dtBIL_006.AltreVarBColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.AltreVarBColumn), value, Me.dtBIL_006.AltreVarBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltreVarB(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AltreVarBColumn), Me.dtBIL_006.AltreVarBColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotVarB is stored as bridator own column. None of the B setters above touch it, so changing
        ''' Q_B, AccaB, UtiB or AltreVarB leaves it unchanged until it is set directly.
        ''' </summary>
        Public Property TotVarB() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotVarBColumn), Me.dtBIL_006.TotVarBColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.TotVarBColumn), value, Me.dtBIL_006.TotVarBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVarB(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotVarBColumn), Me.dtBIL_006.TotVarBColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text accessors have no bolNegative overload and use GetFieldString instead of
        ''' GetFieldlong. That helper decides how an empty or null cell comes back.
        ''' </summary>
        Public Property CommentoB() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_006.CommentoBColumn), Me.dtBIL_006.CommentoBColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Unlike the Long setters, a String value can be Nothing, and it is passed on
                ' unchanged to the helper.
                SetField(Me(Me.dtBIL_006.CommentoBColumn), value, Me.dtBIL_006.CommentoBColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' IntroC and CommentoB sit between the B and C amount groups. Each group's text fields are
        ''' separate columns, so writing one never changes another group's text.
        ''' </summary>
        Public Property IntroC() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_006.IntroCColumn), Me.dtBIL_006.IntroCColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_006.IntroCColumn), value, Me.dtBIL_006.IntroCColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The C group mirrors the B group column for column: C, Q_C, AccaC, UtiC, AltreVarC,
        ''' TotVarC, then CommentoC. Each is a distinct column, so a change made to a B property
        ''' never shows up in bridator C counterpart.
        ''' </summary>
        Public Property C() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.CColumn), Me.dtBIL_006.CColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.CColumn), value, Me.dtBIL_006.CColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property C(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.CColumn), Me.dtBIL_006.CColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_C() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.Q_CColumn), Me.dtBIL_006.Q_CColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.Q_CColumn), value, Me.dtBIL_006.Q_CColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_C(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.Q_CColumn), Me.dtBIL_006.Q_CColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AccaC() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AccaCColumn), Me.dtBIL_006.AccaCColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.AccaCColumn), value, Me.dtBIL_006.AccaCColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AccaC(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AccaCColumn), Me.dtBIL_006.AccaCColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property UtiC() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.UtiCColumn), Me.dtBIL_006.UtiCColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.UtiCColumn), value, Me.dtBIL_006.UtiCColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property UtiC(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.UtiCColumn), Me.dtBIL_006.UtiCColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreVarC() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AltreVarCColumn), Me.dtBIL_006.AltreVarCColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.AltreVarCColumn), value, Me.dtBIL_006.AltreVarCColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltreVarC(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.AltreVarCColumn), Me.dtBIL_006.AltreVarCColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' As with TotVarB, no C setter recomputes TotVarC. Keeping it consistent with the other C
        ''' amounts is up to the caller.
        ''' </summary>
        Public Property TotVarC() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotVarCColumn), Me.dtBIL_006.TotVarCColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.TotVarCColumn), value, Me.dtBIL_006.TotVarCColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVarC(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.TotVarCColumn), Me.dtBIL_006.TotVarCColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CommentoC() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_006.CommentoCColumn), Me.dtBIL_006.CommentoCColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_006.CommentoCColumn), value, Me.dtBIL_006.CommentoCColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Section D opens with two separate introduction texts, IntroD and IntroVarD, each in bridator
        ''' own column.
        ''' </summary>
        Public Property IntroD() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_006.IntroDColumn), Me.dtBIL_006.IntroDColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_006.IntroDColumn), value, Me.dtBIL_006.IntroDColumn.ColumnName)
            End Set
        End Property

        Public Property IntroVarD() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_006.IntroVarDColumn), Me.dtBIL_006.IntroVarDColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_006.IntroVarDColumn), value, Me.dtBIL_006.IntroVarDColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The D amounts follow a different pattern from B and C. D1 comes with VarD1, EntroD1,
        ''' OltreD1 and Oltre5D1, each a separate column with the same getter, setter and
        ''' bolNegative overload.
        ''' </summary>
        Public Property D1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.D1Column), Me.dtBIL_006.D1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.D1Column), value, Me.dtBIL_006.D1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property D1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.D1Column), Me.dtBIL_006.D1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarD1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.VarD1Column), Me.dtBIL_006.VarD1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.VarD1Column), value, Me.dtBIL_006.VarD1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarD1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.VarD1Column), Me.dtBIL_006.VarD1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EntroD1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.EntroD1Column), Me.dtBIL_006.EntroD1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.EntroD1Column), value, Me.dtBIL_006.EntroD1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EntroD1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.EntroD1Column), Me.dtBIL_006.EntroD1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OltreD1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.OltreD1Column), Me.dtBIL_006.OltreD1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.OltreD1Column), value, Me.dtBIL_006.OltreD1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OltreD1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.OltreD1Column), Me.dtBIL_006.OltreD1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Oltre5D1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.Oltre5D1Column), Me.dtBIL_006.Oltre5D1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.Oltre5D1Column), value, Me.dtBIL_006.Oltre5D1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Oltre5D1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.Oltre5D1Column), Me.dtBIL_006.Oltre5D1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' D2 follows the D1 layout with VarD2 and EntroD2. Code that loops over the D1 and D2
        ''' accessors together must handle them by name, since the two groups do not have the same
        ''' number of columns here.
        ''' </summary>
        Public Property D2() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.D2Column), Me.dtBIL_006.D2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.D2Column), value, Me.dtBIL_006.D2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property D2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.D2Column), Me.dtBIL_006.D2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarD2() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.VarD2Column), Me.dtBIL_006.VarD2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.VarD2Column), value, Me.dtBIL_006.VarD2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarD2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.VarD2Column), Me.dtBIL_006.VarD2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EntroD2() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.EntroD2Column), Me.dtBIL_006.EntroD2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_006.EntroD2Column), value, Me.dtBIL_006.EntroD2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EntroD2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_006.EntroD2Column), Me.dtBIL_006.EntroD2Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
