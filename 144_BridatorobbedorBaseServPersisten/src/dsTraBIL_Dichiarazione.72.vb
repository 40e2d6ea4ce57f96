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
        ''' Each amount comes as a pair with the same name: a read-write property with no arguments,
        ''' and a read-only overload taking a Boolean. Q_B1 and Q_B1(False) both end in the same
        ''' GetFieldLong call with the same arguments.
        ''' </summary>
        Public Property Q_B1() As Int64
            Get
                ' The plain getter always passes False as the flag. Any handling of that flag is
                ' inside GetFieldLong, not in this class.
                Return Me.GetFieldLong(Me(Me.dtBIL_006.Q_B1Column), Me.dtBIL_006.Q_B1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                ' The cell comes from the row indexer and the column name is passed separately.
                ' Any check or conversion of the value is left to SetField. Int64 itself admits
                ' the whole 64-bit range, so any narrower limit comes from SetField or the column
                ' definition.
                Me.SetField(Me(Me.dtBIL_006.Q_B1Column), Value,
                            Me.dtBIL_006.Q_B1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The overload has no setter, so assigning through it does not compile. Writes always go
        ''' through the parameterless Q_B1.
        ''' </summary>
        Public ReadOnly Property Q_B1(ByVal bolNegative As Boolean) As Int64
            Get
                ' The caller's flag is passed through unchanged. With False this returns exactly
                ' what the parameterless getter returns.
                Return Me.GetFieldLong(Me(Me.dtBIL_006.Q_B1Column), Me.dtBIL_006.Q_B1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Within each accessor the same column object serves as both the indexer key and the name
        ''' source. When copying a block for a new field, change both together. Otherwise the
        ''' accessor would read one column while naming another.
        ''' </summary>
        Public Property AccaB1() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AccaB1Column), Me.dtBIL_006.AccaB1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.AccaB1Column), Value,
                            Me.dtBIL_006.AccaB1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AccaB1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AccaB1Column), Me.dtBIL_006.AccaB1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property UtiB1() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.UtiB1Column), Me.dtBIL_006.UtiB1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.UtiB1Column), Value,
                            Me.dtBIL_006.UtiB1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property UtiB1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.UtiB1Column), Me.dtBIL_006.UtiB1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreVarB1() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AltreVarB1Column), Me.dtBIL_006.AltreVarB1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.AltreVarB1Column), Value,
                            Me.dtBIL_006.AltreVarB1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltreVarB1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AltreVarB1Column), Me.dtBIL_006.AltreVarB1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVarB1() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.TotVarB1Column), Me.dtBIL_006.TotVarB1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.TotVarB1Column), Value,
                            Me.dtBIL_006.TotVarB1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The flag overload of a total works like every other field. The flag is applied to the
        ''' stored total as read, and nothing here recomputes that total first.
        ''' </summary>
        Public ReadOnly Property TotVarB1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.TotVarB1Column), Me.dtBIL_006.TotVarB1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B2() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.B2Column), Me.dtBIL_006.B2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.B2Column), Value,
                            Me.dtBIL_006.B2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property B2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.B2Column), Me.dtBIL_006.B2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_B2() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.Q_B2Column), Me.dtBIL_006.Q_B2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.Q_B2Column), Value,
                            Me.dtBIL_006.Q_B2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_B2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.Q_B2Column), Me.dtBIL_006.Q_B2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AccaB2() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AccaB2Column), Me.dtBIL_006.AccaB2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.AccaB2Column), Value,
                            Me.dtBIL_006.AccaB2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AccaB2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AccaB2Column), Me.dtBIL_006.AccaB2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property UtiB2() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.UtiB2Column), Me.dtBIL_006.UtiB2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.UtiB2Column), Value,
                            Me.dtBIL_006.UtiB2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property UtiB2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.UtiB2Column), Me.dtBIL_006.UtiB2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreVarB2() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AltreVarB2Column), Me.dtBIL_006.AltreVarB2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.AltreVarB2Column), Value,
                            Me.dtBIL_006.AltreVarB2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltreVarB2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AltreVarB2Column), Me.dtBIL_006.AltreVarB2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVarB2() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.TotVarB2Column), Me.dtBIL_006.TotVarB2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.TotVarB2Column), Value,
                            Me.dtBIL_006.TotVarB2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotVarB2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.TotVarB2Column), Me.dtBIL_006.TotVarB2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B3() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.B3Column), Me.dtBIL_006.B3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.B3Column), Value,
                            Me.dtBIL_006.B3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property B3(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.B3Column), Me.dtBIL_006.B3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_B3() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.Q_B3Column), Me.dtBIL_006.Q_B3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.Q_B3Column), Value,
                            Me.dtBIL_006.Q_B3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_B3(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.Q_B3Column), Me.dtBIL_006.Q_B3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AccaB3() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AccaB3Column), Me.dtBIL_006.AccaB3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.AccaB3Column), Value,
                            Me.dtBIL_006.AccaB3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AccaB3(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AccaB3Column), Me.dtBIL_006.AccaB3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property UtiB3() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.UtiB3Column), Me.dtBIL_006.UtiB3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.UtiB3Column), Value,
                            Me.dtBIL_006.UtiB3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property UtiB3(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.UtiB3Column), Me.dtBIL_006.UtiB3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreVarB3() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AltreVarB3Column), Me.dtBIL_006.AltreVarB3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.AltreVarB3Column), Value,
                            Me.dtBIL_006.AltreVarB3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltreVarB3(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AltreVarB3Column), Me.dtBIL_006.AltreVarB3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVarB3() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.TotVarB3Column), Me.dtBIL_006.TotVarB3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.TotVarB3Column), Value,
                            Me.dtBIL_006.TotVarB3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotVarB3(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.TotVarB3Column), Me.dtBIL_006.TotVarB3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property B4() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.B4Column), Me.dtBIL_006.B4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.B4Column), Value,
                            Me.dtBIL_006.B4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property B4(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.B4Column), Me.dtBIL_006.B4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_B4() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.Q_B4Column), Me.dtBIL_006.Q_B4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.Q_B4Column), Value,
                            Me.dtBIL_006.Q_B4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_B4(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.Q_B4Column), Me.dtBIL_006.Q_B4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AccaB4() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AccaB4Column), Me.dtBIL_006.AccaB4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.AccaB4Column), Value,
                            Me.dtBIL_006.AccaB4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AccaB4(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AccaB4Column), Me.dtBIL_006.AccaB4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property UtiB4() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.UtiB4Column), Me.dtBIL_006.UtiB4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.UtiB4Column), Value,
                            Me.dtBIL_006.UtiB4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property UtiB4(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.UtiB4Column), Me.dtBIL_006.UtiB4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltreVarB4() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AltreVarB4Column), Me.dtBIL_006.AltreVarB4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.AltreVarB4Column), Value,
                            Me.dtBIL_006.AltreVarB4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltreVarB4(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.AltreVarB4Column), Me.dtBIL_006.AltreVarB4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Nothing in this class derives TotVarB4 from AccaB4, UtiB4 or AltreVarB4. The value read
        ''' back is whatever was last stored through SetField. Any agreement among these columns has
        ''' to be kept by the code that sets them.
        ''' </summary>
        Public Property TotVarB4() As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.TotVarB4Column), Me.dtBIL_006.TotVarB4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dtBIL_006.TotVarB4Column), Value,
                            Me.dtBIL_006.TotVarB4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotVarB4(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldLong(Me(Me.dtBIL_006.TotVarB4Column), Me.dtBIL_006.TotVarB4Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
