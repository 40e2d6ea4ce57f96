Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_034
    Inherits DataSetBase

#Region "Row Class"

    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' Key field holding the record's progressive identity, read and written as Integer through
        ''' the base row's checked helpers.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_034.Sys_IdentityColumn), dt750_034.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(Me(dt750_034.Sys_IdentityColumn), Value, dt750_034.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        '<summary>
        '(CHIAVE) RIF AL NUMERO PROGRESSIVO DEL DIZIONARIO
        '</summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_034.Sys_NumDicColumn), dt750_034.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' The value and column name go to the base helper rather than straight into the
                ' row.
                MyBase.SetField(Me(dt750_034.Sys_NumDicColumn), Value, dt750_034.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

#End Region

End Class
