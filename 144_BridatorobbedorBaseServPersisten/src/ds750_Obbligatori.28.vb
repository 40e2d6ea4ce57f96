Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


        ''' <summary>
        ''' This is the read/write form of a whole-number column. The plain getter is equivalent to
        ''' X20Ecc(False), so callers who want the flagged reading must use the overload below.
        ''' </summary>
        Public Property X20Ecc() As Long
            Get
                ' False is passed as the negative flag, so this read never asks the base class for
                ' the flagged handling.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X20EccColumn), dt750_034.X20EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter takes no flag, so the flag only shapes reads. The value is handed to
                ' the base together with the column name and nothing else.
                MyBase.SetField(MyBase.Item(dt750_034.X20EccColumn), value, dt750_034.X20EccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB overloads the property on bridator parameter. This read-only form differs only in
        ''' forwarding the caller's flag, and it has no setter because writes carry no flag.
        ''' </summary>
        Public ReadOnly Property X20Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X20EccColumn), dt750_034.X20EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Follows the same pattern as X20Ecc: a Long column, with the flag only on the read-only
        ''' overload.
        ''' </summary>
        Public Property X20Rimb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X20RimbColumn), dt750_034.X20RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X20RimbColumn), value, dt750_034.X20RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X20Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X20RimbColumn), dt750_034.X20RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each accessor repeats the column reference in three places: getter, setter and overload.
        ''' When copying a pair, all three must name the same column, or one column would be read
        ''' and another written.
        ''' </summary>
        Public Property X20Comp() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X20CompColumn), dt750_034.X20CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X20CompColumn), value, dt750_034.X20CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X20Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X20CompColumn), dt750_034.X20CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here the amounts are Decimal and go through GetFieldDec. The X20 and X19 columns
        ''' use Long and GetFieldlong, so values cannot move between the two kinds without a
        ''' conversion.
        ''' </summary>
        Public Property ImpCripto() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpCriptoColumn), dt750_034.ImpCriptoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpCriptoColumn), value, dt750_034.ImpCriptoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is forwarded to GetFieldDec exactly as the Long overloads forward it to
        ''' GetFieldlong. The same pair shape repeats for every Decimal column below.
        ''' </summary>
        Public ReadOnly Property ImpCripto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpCriptoColumn), dt750_034.ImpCriptoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1Cripto() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.Acc1CriptoColumn), dt750_034.Acc1CriptoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.Acc1CriptoColumn), value, dt750_034.Acc1CriptoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc1Cripto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.Acc1CriptoColumn), dt750_034.Acc1CriptoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _2, _3 and _4 suffixes pick different columns, and the pairs share no state. Writing
        ''' one never changes another.
        ''' </summary>
        Public Property ImpSost23_Q14_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q14_2Column), dt750_034.ImpSost23_Q14_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q14_2Column), value, dt750_034.ImpSost23_Q14_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q14_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q14_2Column), dt750_034.ImpSost23_Q14_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q19_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q19_2Column), dt750_034.ImpSost23_Q19_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q19_2Column), value, dt750_034.ImpSost23_Q19_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q19_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q19_2Column), dt750_034.ImpSost23_Q19_2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Rid form is a separate column from ImpSost23_Q19_2. It is read and written
        ''' independently, and setting one leaves the other as it was.
        ''' </summary>
        Public Property ImpSost23_Q19_2Rid() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q19_2RidColumn), dt750_034.ImpSost23_Q19_2RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q19_2RidColumn), value, dt750_034.ImpSost23_Q19_2RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q19_2Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q19_2RidColumn), dt750_034.ImpSost23_Q19_2RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q24_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q24_2Column), dt750_034.ImpSost23_Q24_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q24_2Column), value, dt750_034.ImpSost23_Q24_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q24_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q24_2Column), dt750_034.ImpSost23_Q24_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DaVers23_RM_Nov_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.DaVers23_RM_Nov_2Column), dt750_034.DaVers23_RM_Nov_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.DaVers23_RM_Nov_2Column), value, dt750_034.DaVers23_RM_Nov_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DaVers23_RM_Nov_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.DaVers23_RM_Nov_2Column), dt750_034.DaVers23_RM_Nov_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DaVers23_RT105_Nov_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.DaVers23_RT105_Nov_2Column), dt750_034.DaVers23_RT105_Nov_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.DaVers23_RT105_Nov_2Column), value, dt750_034.DaVers23_RT105_Nov_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DaVers23_RT105_Nov_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.DaVers23_RT105_Nov_2Column), dt750_034.DaVers23_RT105_Nov_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DaVers23_RT107_Set_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.DaVers23_RT107_Set_2Column), dt750_034.DaVers23_RT107_Set_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.DaVers23_RT107_Set_2Column), value, dt750_034.DaVers23_RT107_Set_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DaVers23_RT107_Set_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.DaVers23_RT107_Set_2Column), dt750_034.DaVers23_RT107_Set_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q92_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q92_2Column), dt750_034.ImpSost23_Q92_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q92_2Column), value, dt750_034.ImpSost23_Q92_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q92_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q92_2Column), dt750_034.ImpSost23_Q92_2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _3 and _4 columns of Q92 and Q93 are declared in this interleaved order. Position
        ''' here does not matter, because each property addresses bridator column by reference, not by
        ''' index.
        ''' </summary>
        Public Property ImpSost23_Q92_3() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q92_3Column), dt750_034.ImpSost23_Q92_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q92_3Column), value, dt750_034.ImpSost23_Q92_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q92_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q92_3Column), dt750_034.ImpSost23_Q92_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q93_2Column), dt750_034.ImpSost23_Q93_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q93_2Column), value, dt750_034.ImpSost23_Q93_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q93_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q93_2Column), dt750_034.ImpSost23_Q93_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93_3() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q93_3Column), dt750_034.ImpSost23_Q93_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q93_3Column), value, dt750_034.ImpSost23_Q93_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q93_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q93_3Column), dt750_034.ImpSost23_Q93_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q92_4() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q92_4Column), dt750_034.ImpSost23_Q92_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q92_4Column), value, dt750_034.ImpSost23_Q92_4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q92_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q92_4Column), dt750_034.ImpSost23_Q92_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93_4() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q93_4Column), dt750_034.ImpSost23_Q93_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q93_4Column), value, dt750_034.ImpSost23_Q93_4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q93_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q93_4Column), dt750_034.ImpSost23_Q93_4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The X19 columns return to Long and GetFieldlong, with the same split between a plain
        ''' read/write pair and a flagged read-only overload.
        ''' </summary>
        Public Property X19Debito() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X19DebitoColumn), dt750_034.X19DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X19DebitoColumn), value, dt750_034.X19DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X19Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X19DebitoColumn), dt750_034.X19DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X19Ecc() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X19EccColumn), dt750_034.X19EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X19EccColumn), value, dt750_034.X19EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X19Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X19EccColumn), dt750_034.X19EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X19Rimb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X19RimbColumn), dt750_034.X19RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X19RimbColumn), value, dt750_034.X19RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X19Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X19RimbColumn), dt750_034.X19RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only text member. GetFieldString takes no negative flag, so there is no
        ''' overload with a Boolean parameter.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.Sys_NumArcColumn), dt750_034.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The same SetField call is used here as for the numeric columns, with a String
                ' argument. How the value is stored depends on the base class, not on this row.
                MyBase.SetField(MyBase.Item(dt750_034.Sys_NumArcColumn), value, dt750_034.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
