Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_301Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property ComResPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResPresColumn), Me.dtBIL_301.ComResPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResPresColumn), value, Me.dtBIL_301.ComResPresColumn.ColumnName)
            End Set
        End Property

        Public Property PrResPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResPresColumn), Me.dtBIL_301.PrResPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResPresColumn), value, Me.dtBIL_301.PrResPresColumn.ColumnName)
            End Set
        End Property

        Public Property CapResPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResPresColumn), Me.dtBIL_301.CapResPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResPresColumn), value, Me.dtBIL_301.CapResPresColumn.ColumnName)
            End Set
        End Property

        Public Property IndResPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResPresColumn), Me.dtBIL_301.IndResPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.IndResPresColumn), value, Me.dtBIL_301.IndResPresColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoPresColumn), Me.dtBIL_301.TelefonoPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoPresColumn), value, Me.dtBIL_301.TelefonoPresColumn.ColumnName)
            End Set
        End Property

        Public Property EMailPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailPresColumn), Me.dtBIL_301.EMailPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailPresColumn), value, Me.dtBIL_301.EMailPresColumn.ColumnName)
            End Set
        End Property

        Public Property CodFisAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodFisAmmiDelColumn), Me.dtBIL_301.CodFisAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodFisAmmiDelColumn), value, Me.dtBIL_301.CodFisAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property CodComResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComResAmmiDelColumn), Me.dtBIL_301.CodComResAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodComResAmmiDelColumn), value, Me.dtBIL_301.CodComResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property ComResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResAmmiDelColumn), Me.dtBIL_301.ComResAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResAmmiDelColumn), value, Me.dtBIL_301.ComResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property PrResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResAmmiDelColumn), Me.dtBIL_301.PrResAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResAmmiDelColumn), value, Me.dtBIL_301.PrResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property CapResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResAmmiDelColumn), Me.dtBIL_301.CapResAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResAmmiDelColumn), value, Me.dtBIL_301.CapResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property IndResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResAmmiDelColumn), Me.dtBIL_301.IndResAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.IndResAmmiDelColumn), value, Me.dtBIL_301.IndResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoAmmiDelColumn), Me.dtBIL_301.TelefonoAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoAmmiDelColumn), value, Me.dtBIL_301.TelefonoAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property EMailAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailAmmiDelColumn), Me.dtBIL_301.EMailAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailAmmiDelColumn), value, Me.dtBIL_301.EMailAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property CodFisAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodFisAmmiDisColumn), Me.dtBIL_301.CodFisAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodFisAmmiDisColumn), value, Me.dtBIL_301.CodFisAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property CodComResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComResAmmiDisColumn), Me.dtBIL_301.CodComResAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodComResAmmiDisColumn), value, Me.dtBIL_301.CodComResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property ComResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResAmmiDisColumn), Me.dtBIL_301.ComResAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResAmmiDisColumn), value, Me.dtBIL_301.ComResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property PrResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResAmmiDisColumn), Me.dtBIL_301.PrResAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResAmmiDisColumn), value, Me.dtBIL_301.PrResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property CapResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResAmmiDisColumn), Me.dtBIL_301.CapResAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResAmmiDisColumn), value, Me.dtBIL_301.CapResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property IndResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResAmmiDisColumn), Me.dtBIL_301.IndResAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.IndResAmmiDisColumn), value, Me.dtBIL_301.IndResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoAmmiDisColumn), Me.dtBIL_301.TelefonoAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoAmmiDisColumn), value, Me.dtBIL_301.TelefonoAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property EMailAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailAmmiDisColumn), Me.dtBIL_301.EMailAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailAmmiDisColumn), value, Me.dtBIL_301.EMailAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property CodFisAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodFisAmmiCon1Column), Me.dtBIL_301.CodFisAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodFisAmmiCon1Column), value, Me.dtBIL_301.CodFisAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property CodComResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComResAmmiCon1Column), Me.dtBIL_301.CodComResAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodComResAmmiCon1Column), value, Me.dtBIL_301.CodComResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property ComResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResAmmiCon1Column), Me.dtBIL_301.ComResAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResAmmiCon1Column), value, Me.dtBIL_301.ComResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property PrResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResAmmiCon1Column), Me.dtBIL_301.PrResAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResAmmiCon1Column), value, Me.dtBIL_301.PrResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property CapResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResAmmiCon1Column), Me.dtBIL_301.CapResAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResAmmiCon1Column), value, Me.dtBIL_301.CapResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property IndResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResAmmiCon1Column), Me.dtBIL_301.IndResAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.IndResAmmiCon1Column), value, Me.dtBIL_301.IndResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoAmmiCon1Column), Me.dtBIL_301.TelefonoAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoAmmiCon1Column), value, Me.dtBIL_301.TelefonoAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property EMailAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailAmmiCon1Column), Me.dtBIL_301.EMailAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailAmmiCon1Column), value, Me.dtBIL_301.EMailAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property CodFisAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodFisAmmiCon2Column), Me.dtBIL_301.CodFisAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodFisAmmiCon2Column), value, Me.dtBIL_301.CodFisAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property CodComResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComResAmmiCon2Column), Me.dtBIL_301.CodComResAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodComResAmmiCon2Column), value, Me.dtBIL_301.CodComResAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property ComResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResAmmiCon2Column), Me.dtBIL_301.ComResAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResAmmiCon2Column), value, Me.dtBIL_301.ComResAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property PrResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResAmmiCon2Column), Me.dtBIL_301.PrResAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResAmmiCon2Column), value, Me.dtBIL_301.PrResAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property CapResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResAmmiCon2Column), Me.dtBIL_301.CapResAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResAmmiCon2Column), value, Me.dtBIL_301.CapResAmmiCon2Column.ColumnName)
            End Set
        End Property
    End Class

End Class
