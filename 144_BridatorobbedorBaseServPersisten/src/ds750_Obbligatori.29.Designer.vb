Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.ComponentModel

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_034Row
        Inherits DataRowBase

        Public Property ImpSost23_Q93Min3_3() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93Min3_3Column), dt750_034.ImpSost23_Q93Min3_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost23_Q93Min3_3Column), value, dt750_034.ImpSost23_Q93Min3_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q93Min3_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93Min3_3Column), dt750_034.ImpSost23_Q93Min3_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93Sup3_5() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93Sup3_5Column), dt750_034.ImpSost23_Q93Sup3_5Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost23_Q93Sup3_5Column), value, dt750_034.ImpSost23_Q93Sup3_5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q93Sup3_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93Sup3_5Column), dt750_034.ImpSost23_Q93Sup3_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93Sup3_6() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93Sup3_6Column), dt750_034.ImpSost23_Q93Sup3_6Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost23_Q93Sup3_6Column), value, dt750_034.ImpSost23_Q93Sup3_6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q93Sup3_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93Sup3_6Column), dt750_034.ImpSost23_Q93Sup3_6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_2() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_2Column), dt750_034.ImpSost24_Q14_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q14_2Column), value, dt750_034.ImpSost24_Q14_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q14_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_2Column), dt750_034.ImpSost24_Q14_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_3() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_3Column), dt750_034.ImpSost24_Q14_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q14_3Column), value, dt750_034.ImpSost24_Q14_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q14_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_3Column), dt750_034.ImpSost24_Q14_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_4() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_4Column), dt750_034.ImpSost24_Q14_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q14_4Column), value, dt750_034.ImpSost24_Q14_4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_4Column), dt750_034.ImpSost24_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_5() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_5Column), dt750_034.ImpSost24_Q14_5Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q14_5Column), value, dt750_034.ImpSost24_Q14_5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_5Column), dt750_034.ImpSost24_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_2() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_2Column), dt750_034.ImpSost24_Q19_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q19_2Column), value, dt750_034.ImpSost24_Q19_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q19_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_2Column), dt750_034.ImpSost24_Q19_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_2Rid() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_2RidColumn), dt750_034.ImpSost24_Q19_2RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q19_2RidColumn), value, dt750_034.ImpSost24_Q19_2RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q19_2Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_2RidColumn), dt750_034.ImpSost24_Q19_2RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_3() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_3Column), dt750_034.ImpSost24_Q19_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q19_3Column), value, dt750_034.ImpSost24_Q19_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q19_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_3Column), dt750_034.ImpSost24_Q19_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_3Rid() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_3RidColumn), dt750_034.ImpSost24_Q19_3RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q19_3RidColumn), value, dt750_034.ImpSost24_Q19_3RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q19_3Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_3RidColumn), dt750_034.ImpSost24_Q19_3RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q24_2() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q24_2Column), dt750_034.ImpSost24_Q24_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q24_2Column), value, dt750_034.ImpSost24_Q24_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q24_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q24_2Column), dt750_034.ImpSost24_Q24_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q24_3() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q24_3Column), dt750_034.ImpSost24_Q24_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q24_3Column), value, dt750_034.ImpSost24_Q24_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q24_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q24_3Column), dt750_034.ImpSost24_Q24_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RM_3Nov() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RM_3NovColumn), dt750_034.ImpSost24_RM_3NovColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_RM_3NovColumn), value, dt750_034.ImpSost24_RM_3NovColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_RM_3Nov(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RM_3NovColumn), dt750_034.ImpSost24_RM_3NovColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RM_2Giu() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RM_2GiuColumn), dt750_034.ImpSost24_RM_2GiuColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_RM_2GiuColumn), value, dt750_034.ImpSost24_RM_2GiuColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_RM_2Giu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RM_2GiuColumn), dt750_034.ImpSost24_RM_2GiuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RM_3Giu() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RM_3GiuColumn), dt750_034.ImpSost24_RM_3GiuColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_RM_3GiuColumn), value, dt750_034.ImpSost24_RM_3GiuColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_RM_3Giu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RM_3GiuColumn), dt750_034.ImpSost24_RM_3GiuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RT105() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RT105Column), dt750_034.ImpSost24_RT105Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_RT105Column), value, dt750_034.ImpSost24_RT105Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_RT105(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RT105Column), dt750_034.ImpSost24_RT105Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RT107() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RT107Column), dt750_034.ImpSost24_RT107Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_RT107Column), value, dt750_034.ImpSost24_RT107Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_RT107(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RT107Column), dt750_034.ImpSost24_RT107Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpAdegEsIni() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpAdegEsIniColumn), dt750_034.ImpAdegEsIniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpAdegEsIniColumn), value, dt750_034.ImpAdegEsIniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpAdegEsIni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpAdegEsIniColumn), dt750_034.ImpAdegEsIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X20Debito() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_034.X20DebitoColumn), dt750_034.X20DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_034.X20DebitoColumn), value, dt750_034.X20DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X20Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_034.X20DebitoColumn), dt750_034.X20DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X20Cred() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_034.X20CredColumn), dt750_034.X20CredColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_034.X20CredColumn), value, dt750_034.X20CredColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X20Cred(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_034.X20CredColumn), dt750_034.X20CredColumn.ColumnName, bolNegative)
            End Get
        End Property


    End Class

End Class
