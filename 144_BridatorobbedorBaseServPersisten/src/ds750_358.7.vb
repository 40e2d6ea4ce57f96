Option Strict Off
Option Explicit On

Imports Bridator.Framework.Log.logbase
Imports Bridator.Framework.Base.Serv_DefBase
Imports Bridator.Framework.Attributes


Partial Public Class ds750_358
    Inherits DataSetBase
    Partial Public Class _750_358Row
        Inherits DataRowBase

        Public Property Sys_ProcessId() As Integer
            Get
                Return Me.GetFieldInt(dt750_358.Sys_ProcessIdColumn)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(dt750_358.Sys_ProcessIdColumn, value)
            End Set
        End Property
        ''' <summary>
        ''' User number, read and written as an Integer like the process identifier.
        ''' </summary>
        Public Property Sys_UserNumber() As Integer
            Get
                Return Me.GetFieldInt(dt750_358.Sys_UserNumberColumn)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(dt750_358.Sys_UserNumberColumn, value)
            End Set
        End Property
    End Class
End Class
