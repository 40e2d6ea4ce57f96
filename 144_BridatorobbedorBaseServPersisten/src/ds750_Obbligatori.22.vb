Option Strict Off
Option Explicit On

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Each amount comes as a pair: a read/write property with no argument and a read-only
        ''' overload taking bolNegative. The column object picks the cell through Item, and bridator
        ''' ColumnName is passed separately, so both must match the table's columns. Amounts are
        ''' whole Long values and hold no fractional part.
        ''' </summary>
        Public Property X14_DI() As Long
            Get
                ' The plain getter always passes False, so X14_DI and X14_DI(False) return the
                ' same value. Only the overload lets a caller pass True.
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14_DIColumn), Me.dt750_034.X14_DIColumn.ColumnName, False)
            End Get
            Set
                ' Option Strict Off lets a caller assign a non-Long value here. VB converts it on
                ' the way in with banker's rounding, so 2.5 is stored as 2 and 3.5 as 4. A value
                ' outside the Long range throws OverflowException before SetField runs.
                Me.SetField(Me.Item(Me.dt750_034.X14_DIColumn), value, Me.dt750_034.X14_DIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flagged overload has no setter, so bolNegative applies to reads only. Writes go
        ''' through the parameterless property and carry no flag.
        ''' </summary>
        Public ReadOnly Property X14_DI(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed through unchanged. That is the only difference from the
                ' plain getter.
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14_DIColumn), Me.dt750_034.X14_DIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X14_DaRQ() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14_DaRQColumn), Me.dt750_034.X14_DaRQColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X14_DaRQColumn), value, Me.dt750_034.X14_DaRQColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X14_DaRQ(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14_DaRQColumn), Me.dt750_034.X14_DaRQColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X14Debito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14DebitoColumn), Me.dt750_034.X14DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X14DebitoColumn), value, Me.dt750_034.X14DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X14Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14DebitoColumn), Me.dt750_034.X14DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X14Cred() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14CredColumn), Me.dt750_034.X14CredColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X14CredColumn), value, Me.dt750_034.X14CredColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X14Cred(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14CredColumn), Me.dt750_034.X14CredColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X14Ecc() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14EccColumn), Me.dt750_034.X14EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X14EccColumn), value, Me.dt750_034.X14EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X14Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14EccColumn), Me.dt750_034.X14EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X14Rimb() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14RimbColumn), Me.dt750_034.X14RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X14RimbColumn), value, Me.dt750_034.X14RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X14Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14RimbColumn), Me.dt750_034.X14RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X14Comp() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14CompColumn), Me.dt750_034.X14CompColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X14CompColumn), value, Me.dt750_034.X14CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X14Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14CompColumn), Me.dt750_034.X14CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X15Debito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X15DebitoColumn), Me.dt750_034.X15DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X15DebitoColumn), value, Me.dt750_034.X15DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X15Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X15DebitoColumn), Me.dt750_034.X15DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X15Ecc() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X15EccColumn), Me.dt750_034.X15EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X15EccColumn), value, Me.dt750_034.X15EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X15Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X15EccColumn), Me.dt750_034.X15EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X15Rimb() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X15RimbColumn), Me.dt750_034.X15RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X15RimbColumn), value, Me.dt750_034.X15RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X15Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X15RimbColumn), Me.dt750_034.X15RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X16Debito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16DebitoColumn), Me.dt750_034.X16DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X16DebitoColumn), value, Me.dt750_034.X16DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X16Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16DebitoColumn), Me.dt750_034.X16DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X16Ecc() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16EccColumn), Me.dt750_034.X16EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X16EccColumn), value, Me.dt750_034.X16EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X16Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16EccColumn), Me.dt750_034.X16EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X16Rimb() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16RimbColumn), Me.dt750_034.X16RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X16RimbColumn), value, Me.dt750_034.X16RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X16Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16RimbColumn), Me.dt750_034.X16RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X16Comp() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16CompColumn), Me.dt750_034.X16CompColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X16CompColumn), value, Me.dt750_034.X16CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X16Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16CompColumn), Me.dt750_034.X16CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X17Debito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17DebitoColumn), Me.dt750_034.X17DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X17DebitoColumn), value, Me.dt750_034.X17DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X17Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17DebitoColumn), Me.dt750_034.X17DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X17Ecc() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17EccColumn), Me.dt750_034.X17EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X17EccColumn), value, Me.dt750_034.X17EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X17Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17EccColumn), Me.dt750_034.X17EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X17Rimb() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17RimbColumn), Me.dt750_034.X17RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X17RimbColumn), value, Me.dt750_034.X17RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X17Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17RimbColumn), Me.dt750_034.X17RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X17Comp() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17CompColumn), Me.dt750_034.X17CompColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X17CompColumn), value, Me.dt750_034.X17CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X17Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17CompColumn), Me.dt750_034.X17CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X18Debito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18DebitoColumn), Me.dt750_034.X18DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X18DebitoColumn), value, Me.dt750_034.X18DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X18Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18DebitoColumn), Me.dt750_034.X18DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X18Ecc() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18EccColumn), Me.dt750_034.X18EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X18EccColumn), value, Me.dt750_034.X18EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X18Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18EccColumn), Me.dt750_034.X18EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X18Rimb() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18RimbColumn), Me.dt750_034.X18RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X18RimbColumn), value, Me.dt750_034.X18RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X18Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18RimbColumn), Me.dt750_034.X18RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X18Comp() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18CompColumn), Me.dt750_034.X18CompColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X18CompColumn), value, Me.dt750_034.X18CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X18Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18CompColumn), Me.dt750_034.X18CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X21Debito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X21DebitoColumn), Me.dt750_034.X21DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X21DebitoColumn), value, Me.dt750_034.X21DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X21Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X21DebitoColumn), Me.dt750_034.X21DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class
    
End Class
