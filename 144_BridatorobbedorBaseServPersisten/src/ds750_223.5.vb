Imports System
Imports System.Data


Imports Bridator.Framework.Base.Serv_DefBase
Imports Bridator.Framework.Base.Serv_DefBase.i_DataSetBase
Imports Bridator.Framework.Base.Serv_DefBase.DataSetClass
Imports Bridator.Framework.Base.Serv_DefBase.DataExceptionClass


Partial Public Class ds750_223

    Inherits DataSetBase

    Partial Public Class _750_223Row
        Inherits DataRowBase

#Region " Properties "

        Public Property Descr1() As String
            Get
                Descr1 = Me.GetFieldString(Me(Me.dt750_223.Descr1Column), Me.dt750_223.Descr1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_223.Descr1Column), Value, Me.dt750_223.Descr1Column.ColumnName)
            End Set
        End Property

        Public Property Descr2() As String
            Get
                Descr2 = Me.GetFieldString(Me(Me.dt750_223.Descr2Column), Me.dt750_223.Descr2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_223.Descr2Column), Value, Me.dt750_223.Descr2Column.ColumnName)
            End Set
        End Property

        Public Property Descr3() As String
            Get
                Descr3 = Me.GetFieldString(Me(Me.dt750_223.Descr3Column), Me.dt750_223.Descr3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_223.Descr3Column), Value, Me.dt750_223.Descr3Column.ColumnName)
            End Set
        End Property

        Public Property ImpCriptoIAcc() As Decimal
            Get
                ImpCriptoIAcc = Me.GetFieldDec(Me(Me.dt750_223.ImpCriptoIAccColumn), Me.dt750_223.ImpCriptoIAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                ' Stores Value as given; the negative reading exists only on the read-only
                ' overload.
                Me.SetField(Me(Me.dt750_223.ImpCriptoIAccColumn), Value, Me.dt750_223.ImpCriptoIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column as the plain property, but the caller picks the flag passed to GetFieldDec;
        ''' the plain getter always passes False.
        ''' </summary>
        Public ReadOnly Property ImpCriptoIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                ImpCriptoIAcc = Me.GetFieldDec(Me(Me.dt750_223.ImpCriptoIAccColumn), Me.dt750_223.ImpCriptoIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpCriptoIIAcc() As Decimal
            Get
                ImpCriptoIIAcc = Me.GetFieldDec(Me(Me.dt750_223.ImpCriptoIIAccColumn), Me.dt750_223.ImpCriptoIIAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dt750_223.ImpCriptoIIAccColumn), Value, Me.dt750_223.ImpCriptoIIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column as the plain property, but the caller picks the flag passed to GetFieldDec;
        ''' the plain getter always passes False.
        ''' </summary>
        Public ReadOnly Property ImpCriptoIIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                ImpCriptoIIAcc = Me.GetFieldDec(Me(Me.dt750_223.ImpCriptoIIAccColumn), Me.dt750_223.ImpCriptoIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_Identity() As Integer
            Get
                Sys_Identity = Me.GetFieldInt(Me(Me.dt750_223.Sys_IdentityColumn), Me.dt750_223.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                Me.SetField(Me(Me.dt750_223.Sys_IdentityColumn), Value, Me.dt750_223.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class

End Class
