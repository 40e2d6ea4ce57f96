Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property ComResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResColleLiqui2Column), Me.dtBIL_001.ComResColleLiqui2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.ComResColleLiqui2Column), value, Me.dtBIL_001.ComResColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property PrResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResColleLiqui2Column), Me.dtBIL_001.PrResColleLiqui2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.PrResColleLiqui2Column), value, Me.dtBIL_001.PrResColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property CapResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResColleLiqui2Column), Me.dtBIL_001.CapResColleLiqui2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CapResColleLiqui2Column), value, Me.dtBIL_001.CapResColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property IndResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResColleLiqui2Column), Me.dtBIL_001.IndResColleLiqui2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.IndResColleLiqui2Column), value, Me.dtBIL_001.IndResColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoColleLiqui2Column), Me.dtBIL_001.TelefonoColleLiqui2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.TelefonoColleLiqui2Column), value, Me.dtBIL_001.TelefonoColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property EMailColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailColleLiqui2Column), Me.dtBIL_001.EMailColleLiqui2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.EMailColleLiqui2Column), value, Me.dtBIL_001.EMailColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property CodFisColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisColleLiqui3Column), Me.dtBIL_001.CodFisColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodFisColleLiqui3Column), value, Me.dtBIL_001.CodFisColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property CodComResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResColleLiqui3Column), Me.dtBIL_001.CodComResColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodComResColleLiqui3Column), value, Me.dtBIL_001.CodComResColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property ComResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResColleLiqui3Column), Me.dtBIL_001.ComResColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.ComResColleLiqui3Column), value, Me.dtBIL_001.ComResColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property PrResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResColleLiqui3Column), Me.dtBIL_001.PrResColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.PrResColleLiqui3Column), value, Me.dtBIL_001.PrResColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property CapResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResColleLiqui3Column), Me.dtBIL_001.CapResColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CapResColleLiqui3Column), value, Me.dtBIL_001.CapResColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property IndResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResColleLiqui3Column), Me.dtBIL_001.IndResColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.IndResColleLiqui3Column), value, Me.dtBIL_001.IndResColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoColleLiqui3Column), Me.dtBIL_001.TelefonoColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.TelefonoColleLiqui3Column), value, Me.dtBIL_001.TelefonoColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property EMailColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailColleLiqui3Column), Me.dtBIL_001.EMailColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.EMailColleLiqui3Column), value, Me.dtBIL_001.EMailColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property CodFisColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisColleLiqui4Column), Me.dtBIL_001.CodFisColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodFisColleLiqui4Column), value, Me.dtBIL_001.CodFisColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property CodComResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResColleLiqui4Column), Me.dtBIL_001.CodComResColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodComResColleLiqui4Column), value, Me.dtBIL_001.CodComResColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property ComResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResColleLiqui4Column), Me.dtBIL_001.ComResColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.ComResColleLiqui4Column), value, Me.dtBIL_001.ComResColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property PrResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResColleLiqui4Column), Me.dtBIL_001.PrResColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.PrResColleLiqui4Column), value, Me.dtBIL_001.PrResColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property CapResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResColleLiqui4Column), Me.dtBIL_001.CapResColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CapResColleLiqui4Column), value, Me.dtBIL_001.CapResColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property IndResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResColleLiqui4Column), Me.dtBIL_001.IndResColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.IndResColleLiqui4Column), value, Me.dtBIL_001.IndResColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoColleLiqui4Column), Me.dtBIL_001.TelefonoColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.TelefonoColleLiqui4Column), value, Me.dtBIL_001.TelefonoColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property EMailColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailColleLiqui4Column), Me.dtBIL_001.EMailColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.EMailColleLiqui4Column), value, Me.dtBIL_001.EMailColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property CodFisColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisColleLiqui5Column), Me.dtBIL_001.CodFisColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodFisColleLiqui5Column), value, Me.dtBIL_001.CodFisColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property CodComResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResColleLiqui5Column), Me.dtBIL_001.CodComResColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodComResColleLiqui5Column), value, Me.dtBIL_001.CodComResColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property ComResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResColleLiqui5Column), Me.dtBIL_001.ComResColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.ComResColleLiqui5Column), value, Me.dtBIL_001.ComResColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property PrResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResColleLiqui5Column), Me.dtBIL_001.PrResColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.PrResColleLiqui5Column), value, Me.dtBIL_001.PrResColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property CapResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResColleLiqui5Column), Me.dtBIL_001.CapResColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CapResColleLiqui5Column), value, Me.dtBIL_001.CapResColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property IndResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResColleLiqui5Column), Me.dtBIL_001.IndResColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.IndResColleLiqui5Column), value, Me.dtBIL_001.IndResColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoColleLiqui5Column), Me.dtBIL_001.TelefonoColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.TelefonoColleLiqui5Column), value, Me.dtBIL_001.TelefonoColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property EMailColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailColleLiqui5Column), Me.dtBIL_001.EMailColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.EMailColleLiqui5Column), value, Me.dtBIL_001.EMailColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property CodFisPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisPresColumn), Me.dtBIL_001.CodFisPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodFisPresColumn), value, Me.dtBIL_001.CodFisPresColumn.ColumnName)
            End Set
        End Property

        Public Property CodComResPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResPresColumn), Me.dtBIL_001.CodComResPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodComResPresColumn), value, Me.dtBIL_001.CodComResPresColumn.ColumnName)
            End Set
        End Property

        Public Property ComResPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResPresColumn), Me.dtBIL_001.ComResPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.ComResPresColumn), value, Me.dtBIL_001.ComResPresColumn.ColumnName)
            End Set
        End Property

        Public Property PrResPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResPresColumn), Me.dtBIL_001.PrResPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.PrResPresColumn), value, Me.dtBIL_001.PrResPresColumn.ColumnName)
            End Set
        End Property

        Public Property CapResPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResPresColumn), Me.dtBIL_001.CapResPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CapResPresColumn), value, Me.dtBIL_001.CapResPresColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
