Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_001Row
        Inherits DataRowBase

        ''' <summary>
        ''' The filer's contact fields (IndResPres, TelefonoPres, EMailPres) come first. The
        ''' administrator blocks follow. Every property in this row uses the same get/set shape,
        ''' so a new column should copy it exactly and pair the getter's column with the same
        ''' column in the setter.
        ''' </summary>
        Public Property IndResPres As String
            Get
                ' The indexer returns the raw stored value, which may be DBNull.Value rather
                ' than Nothing. Any conversion to a string happens in GetFieldString. The
                ' column name is passed as a separate argument, so it must come from the same
                ' column object as the indexer argument.
                Return Me.GetFieldString(Me(Me.dtBIL_001.IndResPresColumn), Me.dtBIL_001.IndResPresColumn.ColumnName)
            End Get
            Set(value As String)
                ' The current value is read through the indexer before SetField runs. On a row
                ' whose state is Deleted, that read throws DeletedRowInaccessibleException, so
                ' the setter fails before any write is attempted.
                Me.SetField(Me(Me.dtBIL_001.IndResPresColumn), value, Me.dtBIL_001.IndResPresColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.TelefonoPresColumn), Me.dtBIL_001.TelefonoPresColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.TelefonoPresColumn), value, Me.dtBIL_001.TelefonoPresColumn.ColumnName)
            End Set
        End Property

        Public Property EMailPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.EMailPresColumn), Me.dtBIL_001.EMailPresColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.EMailPresColumn), value, Me.dtBIL_001.EMailPresColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The delegated administrator block starts here. The separate administrator and the
        ''' two joint administrators repeat the same eight fields in the same order: tax code,
        ''' municipality code, municipality name, province, postal code, address, phone and
        ''' e-mail. Keep the four blocks in step when a field is added or renamed.
        ''' </summary>
        Public Property CodFisAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiDelColumn), Me.dtBIL_001.CodFisAmmiDelColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.CodFisAmmiDelColumn), value, Me.dtBIL_001.CodFisAmmiDelColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CodComRes and ComRes are separate columns, one for the municipality code and one for
        ''' bridator name. Setting one never updates the other, so callers that change the
        ''' municipality must set both.
        ''' </summary>
        Public Property CodComResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiDelColumn), Me.dtBIL_001.CodComResAmmiDelColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.CodComResAmmiDelColumn), value, Me.dtBIL_001.CodComResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property ComResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComResAmmiDelColumn), Me.dtBIL_001.ComResAmmiDelColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.ComResAmmiDelColumn), value, Me.dtBIL_001.ComResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property PrResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.PrResAmmiDelColumn), Me.dtBIL_001.PrResAmmiDelColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.PrResAmmiDelColumn), value, Me.dtBIL_001.PrResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property CapResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CapResAmmiDelColumn), Me.dtBIL_001.CapResAmmiDelColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.CapResAmmiDelColumn), value, Me.dtBIL_001.CapResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property IndResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.IndResAmmiDelColumn), Me.dtBIL_001.IndResAmmiDelColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.IndResAmmiDelColumn), value, Me.dtBIL_001.IndResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiDelColumn), Me.dtBIL_001.TelefonoAmmiDelColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.TelefonoAmmiDelColumn), value, Me.dtBIL_001.TelefonoAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property EMailAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.EMailAmmiDelColumn), Me.dtBIL_001.EMailAmmiDelColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.EMailAmmiDelColumn), value, Me.dtBIL_001.EMailAmmiDelColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Separate administrator block. Bridator columns have the Dis suffix and must not be mixed
        ''' with the Del block above, because each property is bound to bridator own column only
        ''' through the names written here.
        ''' </summary>
        Public Property CodFisAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiDisColumn), Me.dtBIL_001.CodFisAmmiDisColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.CodFisAmmiDisColumn), value, Me.dtBIL_001.CodFisAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property CodComResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiDisColumn), Me.dtBIL_001.CodComResAmmiDisColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.CodComResAmmiDisColumn), value, Me.dtBIL_001.CodComResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property ComResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComResAmmiDisColumn), Me.dtBIL_001.ComResAmmiDisColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.ComResAmmiDisColumn), value, Me.dtBIL_001.ComResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property PrResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.PrResAmmiDisColumn), Me.dtBIL_001.PrResAmmiDisColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.PrResAmmiDisColumn), value, Me.dtBIL_001.PrResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property CapResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CapResAmmiDisColumn), Me.dtBIL_001.CapResAmmiDisColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.CapResAmmiDisColumn), value, Me.dtBIL_001.CapResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property IndResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.IndResAmmiDisColumn), Me.dtBIL_001.IndResAmmiDisColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.IndResAmmiDisColumn), value, Me.dtBIL_001.IndResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiDisColumn), Me.dtBIL_001.TelefonoAmmiDisColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.TelefonoAmmiDisColumn), value, Me.dtBIL_001.TelefonoAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property EMailAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.EMailAmmiDisColumn), Me.dtBIL_001.EMailAmmiDisColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.EMailAmmiDisColumn), value, Me.dtBIL_001.EMailAmmiDisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The first joint administrator block. Con1 and Con2 are independent column sets, not
        ''' a list, so a third joint administrator would need a new suffix and a full set of new
        ''' columns and properties.
        ''' </summary>
        Public Property CodFisAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiCon1Column), Me.dtBIL_001.CodFisAmmiCon1Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.CodFisAmmiCon1Column), value, Me.dtBIL_001.CodFisAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property CodComResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiCon1Column), Me.dtBIL_001.CodComResAmmiCon1Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.CodComResAmmiCon1Column), value, Me.dtBIL_001.CodComResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property ComResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComResAmmiCon1Column), Me.dtBIL_001.ComResAmmiCon1Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.ComResAmmiCon1Column), value, Me.dtBIL_001.ComResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property PrResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.PrResAmmiCon1Column), Me.dtBIL_001.PrResAmmiCon1Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.PrResAmmiCon1Column), value, Me.dtBIL_001.PrResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property CapResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CapResAmmiCon1Column), Me.dtBIL_001.CapResAmmiCon1Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.CapResAmmiCon1Column), value, Me.dtBIL_001.CapResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property IndResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.IndResAmmiCon1Column), Me.dtBIL_001.IndResAmmiCon1Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.IndResAmmiCon1Column), value, Me.dtBIL_001.IndResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiCon1Column), Me.dtBIL_001.TelefonoAmmiCon1Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.TelefonoAmmiCon1Column), value, Me.dtBIL_001.TelefonoAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property EMailAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.EMailAmmiCon1Column), Me.dtBIL_001.EMailAmmiCon1Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.EMailAmmiCon1Column), value, Me.dtBIL_001.EMailAmmiCon1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The second joint administrator block, bound only to the Con2 columns. A copy-paste
        ''' error that leaves a Con1 column here would compile and run, but it would silently
        ''' read or overwrite the first joint administrator's data.
        ''' </summary>
        Public Property CodFisAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiCon2Column), Me.dtBIL_001.CodFisAmmiCon2Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.CodFisAmmiCon2Column), value, Me.dtBIL_001.CodFisAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property CodComResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiCon2Column), Me.dtBIL_001.CodComResAmmiCon2Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.CodComResAmmiCon2Column), value, Me.dtBIL_001.CodComResAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property ComResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComResAmmiCon2Column), Me.dtBIL_001.ComResAmmiCon2Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.ComResAmmiCon2Column), value, Me.dtBIL_001.ComResAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property PrResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.PrResAmmiCon2Column), Me.dtBIL_001.PrResAmmiCon2Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.PrResAmmiCon2Column), value, Me.dtBIL_001.PrResAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property CapResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CapResAmmiCon2Column), Me.dtBIL_001.CapResAmmiCon2Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.CapResAmmiCon2Column), value, Me.dtBIL_001.CapResAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property IndResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.IndResAmmiCon2Column), Me.dtBIL_001.IndResAmmiCon2Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.IndResAmmiCon2Column), value, Me.dtBIL_001.IndResAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiCon2Column), Me.dtBIL_001.TelefonoAmmiCon2Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.TelefonoAmmiCon2Column), value, Me.dtBIL_001.TelefonoAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property EMailAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.EMailAmmiCon2Column), Me.dtBIL_001.EMailAmmiCon2Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_001.EMailAmmiCon2Column), value, Me.dtBIL_001.EMailAmmiCon2Column.ColumnName)
            End Set
        End Property
    End Class

End Class
