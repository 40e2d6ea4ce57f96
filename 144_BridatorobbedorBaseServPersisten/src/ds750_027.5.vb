Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_027
    Inherits DataSetBase

#Region " Classi "

    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each column is exposed twice. This parameterless property reads and writes, and the
        ''' overload taking bolNegative only reads. Both use the same column, so changing the column
        ''' for one means changing the other to match, or reads and writes will refer to different
        ''' fields.
        ''' </summary>
        Public Property N5ReddPerd() As Long
            Get
                ' The column object and bridator ColumnName must name the same column, since
                ' GetFieldlong receives both. A property pasted from a neighbour with only one of
                ' the two edited would pair one column's value with another column's name. A
                ' getter on a deleted row throws before GetFieldlong is reached, as in the setter.
                Return Me.GetFieldlong(Me(Me.dt750_027.N5ReddPerdColumn), Me.dt750_027.N5ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Me(column) is evaluated before SetField runs, so the stored value is read first.
                ' On a deleted row that read throws DeletedRowInaccessibleException and nothing is
                ' written. Every setter below behaves the same way.
                Me.SetField(Me(Me.dt750_027.N5ReddPerdColumn), Value, Me.dt750_027.N5ReddPerdColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is read-only: there is no setter taking bolNegative. Whatever the flag
        ''' does affects only the returned value and is never written back to the row.
        ''' </summary>
        Public ReadOnly Property N5ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                ' The flag is passed through unchanged. N5ReddPerd(False) therefore returns
                ' exactly what the parameterless N5ReddPerd returns.
                Return Me.GetFieldlong(Me(Me.dt750_027.N5ReddPerdColumn), Me.dt750_027.N5ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The RitAcc, ImpEst and Altri properties follow the same two-overload pattern as
        ''' N5ReddPerd; only the column differs.
        ''' </summary>
        Public Property N5RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N5RitAccColumn), Me.dt750_027.N5RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N5RitAccColumn), Value, Me.dt750_027.N5RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N5RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N5RitAccColumn), Me.dt750_027.N5RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N6ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdColumn), Me.dt750_027.N6ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N6ReddPerdColumn), Value, Me.dt750_027.N6ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N6ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdColumn), Me.dt750_027.N6ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N6ReddPerdBis is bridator own column, separate from N6ReddPerd. Writing one never changes the
        ''' other.
        ''' </summary>
        Public Property N6ReddPerdBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdBisColumn), Me.dt750_027.N6ReddPerdBisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N6ReddPerdBisColumn), Value, Me.dt750_027.N6ReddPerdBisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N6ReddPerdBis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdBisColumn), Me.dt750_027.N6ReddPerdBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N7ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ReddPerdColumn), Me.dt750_027.N7ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N7ReddPerdColumn), Value, Me.dt750_027.N7ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N7ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ReddPerdColumn), Me.dt750_027.N7ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N7RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7RitAccColumn), Me.dt750_027.N7RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N7RitAccColumn), Value, Me.dt750_027.N7RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N7RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7RitAccColumn), Me.dt750_027.N7RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N7ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ImpEstColumn), Me.dt750_027.N7ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N7ImpEstColumn), Value, Me.dt750_027.N7ImpEstColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N7ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ImpEstColumn), Me.dt750_027.N7ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Line N8 has three sets of four columns: unsuffixed, A and B. Each suffix is a distinct
        ''' column, so a write to N8ReddPerd leaves N8ReddPerdA and N8ReddPerdB unchanged. When
        ''' adding or editing a property, check the suffix on both the column and bridator ColumnName.
        ''' </summary>
        Public Property N8ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdColumn), Me.dt750_027.N8ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8ReddPerdColumn), Value, Me.dt750_027.N8ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdColumn), Me.dt750_027.N8ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccColumn), Me.dt750_027.N8RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8RitAccColumn), Value, Me.dt750_027.N8RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccColumn), Me.dt750_027.N8RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstColumn), Me.dt750_027.N8ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8ImpEstColumn), Value, Me.dt750_027.N8ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstColumn), Me.dt750_027.N8ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8Altri() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriColumn), Me.dt750_027.N8AltriColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8AltriColumn), Value, Me.dt750_027.N8AltriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8Altri(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriColumn), Me.dt750_027.N8AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' First column of the A set. It follows the same ReddPerd, RitAcc, ImpEst, Altri order as
        ''' the unsuffixed N8 set.
        ''' </summary>
        Public Property N8ReddPerdA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdAColumn), Me.dt750_027.N8ReddPerdAColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8ReddPerdAColumn), Value, Me.dt750_027.N8ReddPerdAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8ReddPerdA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdAColumn), Me.dt750_027.N8ReddPerdAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8RitAccA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccAColumn), Me.dt750_027.N8RitAccAColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8RitAccAColumn), Value, Me.dt750_027.N8RitAccAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8RitAccA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccAColumn), Me.dt750_027.N8RitAccAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8ImpEstA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstAColumn), Me.dt750_027.N8ImpEstAColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8ImpEstAColumn), Value, Me.dt750_027.N8ImpEstAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8ImpEstA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstAColumn), Me.dt750_027.N8ImpEstAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8AltriA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriAColumn), Me.dt750_027.N8AltriAColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8AltriAColumn), Value, Me.dt750_027.N8AltriAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8AltriA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriAColumn), Me.dt750_027.N8AltriAColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' First column of the B set, in the same order as the A set.
        ''' </summary>
        Public Property N8ReddPerdB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdBColumn), Me.dt750_027.N8ReddPerdBColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8ReddPerdBColumn), Value, Me.dt750_027.N8ReddPerdBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8ReddPerdB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdBColumn), Me.dt750_027.N8ReddPerdBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8RitAccB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccBColumn), Me.dt750_027.N8RitAccBColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8RitAccBColumn), Value, Me.dt750_027.N8RitAccBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8RitAccB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccBColumn), Me.dt750_027.N8RitAccBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8ImpEstB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstBColumn), Me.dt750_027.N8ImpEstBColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8ImpEstBColumn), Value, Me.dt750_027.N8ImpEstBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8ImpEstB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstBColumn), Me.dt750_027.N8ImpEstBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8AltriB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriBColumn), Me.dt750_027.N8AltriBColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N8AltriBColumn), Value, Me.dt750_027.N8AltriBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8AltriB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriBColumn), Me.dt750_027.N8AltriBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N9ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ReddPerdColumn), Me.dt750_027.N9ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N9ReddPerdColumn), Value, Me.dt750_027.N9ReddPerdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N9ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ReddPerdColumn), Me.dt750_027.N9ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N9RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9RitAccColumn), Me.dt750_027.N9RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N9RitAccColumn), Value, Me.dt750_027.N9RitAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N9RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9RitAccColumn), Me.dt750_027.N9RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N9ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ImpEstColumn), Me.dt750_027.N9ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N9ImpEstColumn), Value, Me.dt750_027.N9ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N9ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ImpEstColumn), Me.dt750_027.N9ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Reads through this property always pass False for the flag.
        ''' </summary>
        Public Property N10ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N10ReddPerdColumn), Me.dt750_027.N10ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_027.N10ReddPerdColumn), Value, Me.dt750_027.N10ReddPerdColumn.ColumnName)
            End Set
        End Property

    End Class

#End Region

End Class
