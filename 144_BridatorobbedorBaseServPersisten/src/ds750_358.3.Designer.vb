Option Strict Off
Option Explicit On

Partial Public Class ds750_358
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_358Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_358 As _750_358DataTable

        Public Property G10_VarAumCod08() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod08Column), dt750_358.G10_VarAumCod08Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod08Column), value, dt750_358.G10_VarAumCod08Column.ColumnName)
            End Set
        End Property

        Public Property G10_UtiliSoggEstero() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_UtiliSoggEsteroColumn), dt750_358.G10_UtiliSoggEsteroColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_UtiliSoggEsteroColumn), value, dt750_358.G10_UtiliSoggEsteroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_UtiliSoggEstero(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_UtiliSoggEsteroColumn), dt750_358.G10_UtiliSoggEsteroColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod09() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod09Column), dt750_358.G10_VarAumCod09Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod09Column), value, dt750_358.G10_VarAumCod09Column.ColumnName)
            End Set
        End Property

        Public Property G10_RedditoDaTrust() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_RedditoDaTrustColumn), dt750_358.G10_RedditoDaTrustColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_RedditoDaTrustColumn), value, dt750_358.G10_RedditoDaTrustColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_RedditoDaTrust(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_RedditoDaTrustColumn), dt750_358.G10_RedditoDaTrustColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod10() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod10Column), dt750_358.G10_VarAumCod10Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod10Column), value, dt750_358.G10_VarAumCod10Column.ColumnName)
            End Set
        End Property

        Public Property G10_RecRetiImprese() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_RecRetiImpreseColumn), dt750_358.G10_RecRetiImpreseColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_RecRetiImpreseColumn), value, dt750_358.G10_RecRetiImpreseColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_RecRetiImprese(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_RecRetiImpreseColumn), dt750_358.G10_RecRetiImpreseColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod11() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod11Column), dt750_358.G10_VarAumCod11Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod11Column), value, dt750_358.G10_VarAumCod11Column.ColumnName)
            End Set
        End Property

        Public Property G10_PlusvResidenzaEs() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_PlusvResidenzaEsColumn), dt750_358.G10_PlusvResidenzaEsColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_PlusvResidenzaEsColumn), value, dt750_358.G10_PlusvResidenzaEsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_PlusvResidenzaEs(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_PlusvResidenzaEsColumn), dt750_358.G10_PlusvResidenzaEsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod12() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod12Column), dt750_358.G10_VarAumCod12Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod12Column), value, dt750_358.G10_VarAumCod12Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal12() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal12Column), dt750_358.G10_VarAumVal12Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal12Column), value, dt750_358.G10_VarAumVal12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal12(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal12Column), dt750_358.G10_VarAumVal12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod13() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod13Column), dt750_358.G10_VarAumCod13Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod13Column), value, dt750_358.G10_VarAumCod13Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal13() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal13Column), dt750_358.G10_VarAumVal13Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal13Column), value, dt750_358.G10_VarAumVal13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal13(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal13Column), dt750_358.G10_VarAumVal13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod14() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod14Column), dt750_358.G10_VarAumCod14Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod14Column), value, dt750_358.G10_VarAumCod14Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal14() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal14Column), dt750_358.G10_VarAumVal14Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal14Column), value, dt750_358.G10_VarAumVal14Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal14(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal14Column), dt750_358.G10_VarAumVal14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod15() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod15Column), dt750_358.G10_VarAumCod15Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod15Column), value, dt750_358.G10_VarAumCod15Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal15() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal15Column), dt750_358.G10_VarAumVal15Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal15Column), value, dt750_358.G10_VarAumVal15Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal15(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal15Column), dt750_358.G10_VarAumVal15Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod16() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod16Column), dt750_358.G10_VarAumCod16Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod16Column), value, dt750_358.G10_VarAumCod16Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal16() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal16Column), dt750_358.G10_VarAumVal16Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal16Column), value, dt750_358.G10_VarAumVal16Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal16(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal16Column), dt750_358.G10_VarAumVal16Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod20() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod20Column), dt750_358.G10_VarAumCod20Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod20Column), value, dt750_358.G10_VarAumCod20Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal20() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal20Column), dt750_358.G10_VarAumVal20Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal20Column), value, dt750_358.G10_VarAumVal20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal20(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal20Column), dt750_358.G10_VarAumVal20Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod21() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod21Column), dt750_358.G10_VarAumCod21Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod21Column), value, dt750_358.G10_VarAumCod21Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal21() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal21Column), dt750_358.G10_VarAumVal21Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal21Column), value, dt750_358.G10_VarAumVal21Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal21(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal21Column), dt750_358.G10_VarAumVal21Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod22() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod22Column), dt750_358.G10_VarAumCod22Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod22Column), value, dt750_358.G10_VarAumCod22Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal22() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal22Column), dt750_358.G10_VarAumVal22Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal22Column), value, dt750_358.G10_VarAumVal22Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal22(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal22Column), dt750_358.G10_VarAumVal22Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod24() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod24Column), dt750_358.G10_VarAumCod24Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod24Column), value, dt750_358.G10_VarAumCod24Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal24() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal24Column), dt750_358.G10_VarAumVal24Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal24Column), value, dt750_358.G10_VarAumVal24Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal24(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal24Column), dt750_358.G10_VarAumVal24Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod25() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod25Column), dt750_358.G10_VarAumCod25Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod25Column), value, dt750_358.G10_VarAumCod25Column.ColumnName)
            End Set
        End Property

    End Class

End Class
