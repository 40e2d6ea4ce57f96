Option Strict Off
Option Explicit On


Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_355
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_355 As _750_355DataTable


        Public Property F31_VarAumVal25() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal25Column), dt750_355.F31_VarAumVal25Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal25Column), Value, dt750_355.F31_VarAumVal25Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal25(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal25Column), dt750_355.F31_VarAumVal25Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod29() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod29Column), dt750_355.F31_VarAumCod29Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod29Column), Value, dt750_355.F31_VarAumCod29Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal29() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal29Column), dt750_355.F31_VarAumVal29Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal29Column), Value, dt750_355.F31_VarAumVal29Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal29(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal29Column), dt750_355.F31_VarAumVal29Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod30() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod30Column), dt750_355.F31_VarAumCod30Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod30Column), Value, dt750_355.F31_VarAumCod30Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal30() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal30Column), dt750_355.F31_VarAumVal30Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal30Column), Value, dt750_355.F31_VarAumVal30Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal30(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal30Column), dt750_355.F31_VarAumVal30Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod31() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod31Column), dt750_355.F31_VarAumCod31Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod31Column), Value, dt750_355.F31_VarAumCod31Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal31() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal31Column), dt750_355.F31_VarAumVal31Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal31Column), Value, dt750_355.F31_VarAumVal31Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal31(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal31Column), dt750_355.F31_VarAumVal31Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod32() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod32Column), dt750_355.F31_VarAumCod32Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod32Column), Value, dt750_355.F31_VarAumCod32Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal32() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal32Column), dt750_355.F31_VarAumVal32Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal32Column), Value, dt750_355.F31_VarAumVal32Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal32(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal32Column), dt750_355.F31_VarAumVal32Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod33() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod33Column), dt750_355.F31_VarAumCod33Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod33Column), Value, dt750_355.F31_VarAumCod33Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal33() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal33Column), dt750_355.F31_VarAumVal33Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal33Column), Value, dt750_355.F31_VarAumVal33Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal33(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal33Column), dt750_355.F31_VarAumVal33Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod34() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod34Column), dt750_355.F31_VarAumCod34Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod34Column), Value, dt750_355.F31_VarAumCod34Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal34() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal34Column), dt750_355.F31_VarAumVal34Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal34Column), Value, dt750_355.F31_VarAumVal34Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal34(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal34Column), dt750_355.F31_VarAumVal34Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod35() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod35Column), dt750_355.F31_VarAumCod35Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod35Column), Value, dt750_355.F31_VarAumCod35Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal35() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal35Column), dt750_355.F31_VarAumVal35Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal35Column), Value, dt750_355.F31_VarAumVal35Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal35(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal35Column), dt750_355.F31_VarAumVal35Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod39() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod39Column), dt750_355.F31_VarAumCod39Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod39Column), Value, dt750_355.F31_VarAumCod39Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal39() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal39Column), dt750_355.F31_VarAumVal39Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal39Column), Value, dt750_355.F31_VarAumVal39Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal39(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal39Column), dt750_355.F31_VarAumVal39Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod42() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod42Column), dt750_355.F31_VarAumCod42Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod42Column), Value, dt750_355.F31_VarAumCod42Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal42() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal42Column), dt750_355.F31_VarAumVal42Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal42Column), Value, dt750_355.F31_VarAumVal42Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal42(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal42Column), dt750_355.F31_VarAumVal42Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod43() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod43Column), dt750_355.F31_VarAumCod43Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod43Column), Value, dt750_355.F31_VarAumCod43Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal43() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal43Column), dt750_355.F31_VarAumVal43Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal43Column), Value, dt750_355.F31_VarAumVal43Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal43(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal43Column), dt750_355.F31_VarAumVal43Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod44() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod44Column), dt750_355.F31_VarAumCod44Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod44Column), Value, dt750_355.F31_VarAumCod44Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal44() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal44Column), dt750_355.F31_VarAumVal44Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal44Column), Value, dt750_355.F31_VarAumVal44Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal44(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal44Column), dt750_355.F31_VarAumVal44Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod45() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod45Column), dt750_355.F31_VarAumCod45Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod45Column), Value, dt750_355.F31_VarAumCod45Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal45() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal45Column), dt750_355.F31_VarAumVal45Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal45Column), Value, dt750_355.F31_VarAumVal45Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal45(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal45Column), dt750_355.F31_VarAumVal45Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod46() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_355.F31_VarAumCod46Column), dt750_355.F31_VarAumCod46Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumCod46Column), Value, dt750_355.F31_VarAumCod46Column.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumVal46() As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal46Column), dt750_355.F31_VarAumVal46Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(dt750_355.F31_VarAumVal46Column), Value, dt750_355.F31_VarAumVal46Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F31_VarAumVal46(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(dt750_355.F31_VarAumVal46Column), dt750_355.F31_VarAumVal46Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
