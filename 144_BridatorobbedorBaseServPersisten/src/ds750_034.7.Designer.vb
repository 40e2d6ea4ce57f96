Option Strict Off
Option Explicit On

Partial Public Class ds750_034
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property ImpSost23_Q93Min3_3() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost23_Q93Min3_3, dt750_034.ImpSost23_Q93Min3_3Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost23_Q93Min3_3, Value, dt750_034.ImpSost23_Q93Min3_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q93Min3_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost23_Q93Min3_3, dt750_034.ImpSost23_Q93Min3_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93Sup3_5() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost23_Q93Sup3_5, dt750_034.ImpSost23_Q93Sup3_5Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost23_Q93Sup3_5, Value, dt750_034.ImpSost23_Q93Sup3_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q93Sup3_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost23_Q93Sup3_5, dt750_034.ImpSost23_Q93Sup3_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93Sup3_6() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost23_Q93Sup3_6, dt750_034.ImpSost23_Q93Sup3_6Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost23_Q93Sup3_6, Value, dt750_034.ImpSost23_Q93Sup3_6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q93Sup3_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost23_Q93Sup3_6, dt750_034.ImpSost23_Q93Sup3_6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_2() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_2, dt750_034.ImpSost24_Q14_2Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q14_2, Value, dt750_034.ImpSost24_Q14_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q14_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_2, dt750_034.ImpSost24_Q14_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_3() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_3, dt750_034.ImpSost24_Q14_3Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q14_3, Value, dt750_034.ImpSost24_Q14_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q14_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_3, dt750_034.ImpSost24_Q14_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_4() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_4, dt750_034.ImpSost24_Q14_4Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q14_4, Value, dt750_034.ImpSost24_Q14_4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_4, dt750_034.ImpSost24_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_5() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_5, dt750_034.ImpSost24_Q14_5Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q14_5, Value, dt750_034.ImpSost24_Q14_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_5, dt750_034.ImpSost24_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_2() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_2, dt750_034.ImpSost24_Q19_2Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q19_2, Value, dt750_034.ImpSost24_Q19_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q19_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_2, dt750_034.ImpSost24_Q19_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_2Rid() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_2Rid, dt750_034.ImpSost24_Q19_2RidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q19_2Rid, Value, dt750_034.ImpSost24_Q19_2RidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q19_2Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_2Rid, dt750_034.ImpSost24_Q19_2RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_3() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_3, dt750_034.ImpSost24_Q19_3Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q19_3, Value, dt750_034.ImpSost24_Q19_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q19_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_3, dt750_034.ImpSost24_Q19_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_3Rid() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_3Rid, dt750_034.ImpSost24_Q19_3RidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q19_3Rid, Value, dt750_034.ImpSost24_Q19_3RidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q19_3Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_3Rid, dt750_034.ImpSost24_Q19_3RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q24_2() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q24_2, dt750_034.ImpSost24_Q24_2Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q24_2, Value, dt750_034.ImpSost24_Q24_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q24_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q24_2, dt750_034.ImpSost24_Q24_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q24_3() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q24_3, dt750_034.ImpSost24_Q24_3Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q24_3, Value, dt750_034.ImpSost24_Q24_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q24_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q24_3, dt750_034.ImpSost24_Q24_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RM_3Nov() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RM_3Nov, dt750_034.ImpSost24_RM_3NovColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_RM_3Nov, Value, dt750_034.ImpSost24_RM_3NovColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_RM_3Nov(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RM_3Nov, dt750_034.ImpSost24_RM_3NovColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RM_2Giu() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RM_2Giu, dt750_034.ImpSost24_RM_2GiuColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_RM_2Giu, Value, dt750_034.ImpSost24_RM_2GiuColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_RM_2Giu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RM_2Giu, dt750_034.ImpSost24_RM_2GiuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RM_3Giu() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RM_3Giu, dt750_034.ImpSost24_RM_3GiuColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_RM_3Giu, Value, dt750_034.ImpSost24_RM_3GiuColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_RM_3Giu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RM_3Giu, dt750_034.ImpSost24_RM_3GiuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RT105() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RT105, dt750_034.ImpSost24_RT105Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_RT105, Value, dt750_034.ImpSost24_RT105Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_RT105(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RT105, dt750_034.ImpSost24_RT105Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RT107() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RT107, dt750_034.ImpSost24_RT107Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_RT107, Value, dt750_034.ImpSost24_RT107Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_RT107(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RT107, dt750_034.ImpSost24_RT107Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpAdegEsIni() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpAdegEsIni, dt750_034.ImpAdegEsIniColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpAdegEsIni, Value, dt750_034.ImpAdegEsIniColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpAdegEsIni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpAdegEsIni, dt750_034.ImpAdegEsIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X20Debito() As Long
            Get
                Return Me.GetFieldlong(Me!X20Debito, dt750_034.X20DebitoColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me!X20Debito, Value, dt750_034.X20DebitoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property X20Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me!X20Debito, dt750_034.X20DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X20Cred() As Long
            Get
                Return Me.GetFieldlong(Me!X20Cred, dt750_034.X20CredColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me!X20Cred, Value, dt750_034.X20CredColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property X20Cred(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me!X20Cred, dt750_034.X20CredColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
