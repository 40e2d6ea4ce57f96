Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_001Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each property in this class follows one pattern: the DataColumn object and bridator
        ''' ColumnName come from the same column. When copying a block to add a field, change both
        ''' references together, or the value and the name passed on will belong to different
        ''' columns.
        ''' </summary>
        Public Property CodFisAmmiCon3() As String
            Get
                ' Me.Item(column) reads the current version of the field. It throws if the column
                ' is not part of this row's table, or if the row has been deleted.
                Return GetFieldString(Me.Item(dtBIL_001.CodFisAmmiCon3Column), dtBIL_001.CodFisAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The setter also reads Me.Item first to pass the current value, so it fails on a
                ' deleted row just as the getter does. The value goes to SetField unchanged, with
                ' no trimming, length or format check in this class.
                Me.SetField(Me.Item(dtBIL_001.CodFisAmmiCon3Column), value, dtBIL_001.CodFisAmmiCon3Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' CodComResAmmiCon3 and ComResAmmiCon3 are separate columns. Setting one does not update
        ''' the other, so callers that change the town must keep both in step themselves.
        ''' </summary>
        Public Property CodComResAmmiCon3() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CodComResAmmiCon3Column), dtBIL_001.CodComResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CodComResAmmiCon3Column), value, dtBIL_001.CodComResAmmiCon3Column.ColumnName)
            End Set
        End Property


        Public Property ComResAmmiCon3() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.ComResAmmiCon3Column), dtBIL_001.ComResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.ComResAmmiCon3Column), value, dtBIL_001.ComResAmmiCon3Column.ColumnName)
            End Set
        End Property


        Public Property PrResAmmiCon3() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.PrResAmmiCon3Column), dtBIL_001.PrResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.PrResAmmiCon3Column), value, dtBIL_001.PrResAmmiCon3Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' CapResAmmiCon3 is a String, so a postcode keeps any leading zeros and is stored exactly
        ''' as given.
        ''' </summary>
        Public Property CapResAmmiCon3() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CapResAmmiCon3Column), dtBIL_001.CapResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CapResAmmiCon3Column), value, dtBIL_001.CapResAmmiCon3Column.ColumnName)
            End Set
        End Property


        Public Property IndResAmmiCon3() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.IndResAmmiCon3Column), dtBIL_001.IndResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.IndResAmmiCon3Column), value, dtBIL_001.IndResAmmiCon3Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' TelefonoAmmiCon3 is a String, so the phone number is not parsed here and keeps any
        ''' spacing or prefix the caller supplies.
        ''' </summary>
        Public Property TelefonoAmmiCon3() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.TelefonoAmmiCon3Column), dtBIL_001.TelefonoAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.TelefonoAmmiCon3Column), value, dtBIL_001.TelefonoAmmiCon3Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' EMailAmmiCon3 is the last field of the Con3 group. Each person block uses the same
        ''' order: tax code, town code, town, province, postcode, address, phone, e-mail.
        ''' </summary>
        Public Property EMailAmmiCon3() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.EMailAmmiCon3Column), dtBIL_001.EMailAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.EMailAmmiCon3Column), value, dtBIL_001.EMailAmmiCon3Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The Con4 group repeats the Con3 pattern field for field. Only the column suffix differs,
        ''' so a change to one group's handling usually has to be made in each of the others too.
        ''' </summary>
        Public Property CodFisAmmiCon4() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CodFisAmmiCon4Column), dtBIL_001.CodFisAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CodFisAmmiCon4Column), value, dtBIL_001.CodFisAmmiCon4Column.ColumnName)
            End Set
        End Property


        Public Property CodComResAmmiCon4() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CodComResAmmiCon4Column), dtBIL_001.CodComResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CodComResAmmiCon4Column), value, dtBIL_001.CodComResAmmiCon4Column.ColumnName)
            End Set
        End Property


        Public Property ComResAmmiCon4() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.ComResAmmiCon4Column), dtBIL_001.ComResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.ComResAmmiCon4Column), value, dtBIL_001.ComResAmmiCon4Column.ColumnName)
            End Set
        End Property


        Public Property PrResAmmiCon4() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.PrResAmmiCon4Column), dtBIL_001.PrResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.PrResAmmiCon4Column), value, dtBIL_001.PrResAmmiCon4Column.ColumnName)
            End Set
        End Property


        Public Property CapResAmmiCon4() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CapResAmmiCon4Column), dtBIL_001.CapResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CapResAmmiCon4Column), value, dtBIL_001.CapResAmmiCon4Column.ColumnName)
            End Set
        End Property


        Public Property IndResAmmiCon4() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.IndResAmmiCon4Column), dtBIL_001.IndResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.IndResAmmiCon4Column), value, dtBIL_001.IndResAmmiCon4Column.ColumnName)
            End Set
        End Property


        Public Property TelefonoAmmiCon4() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.TelefonoAmmiCon4Column), dtBIL_001.TelefonoAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.TelefonoAmmiCon4Column), value, dtBIL_001.TelefonoAmmiCon4Column.ColumnName)
            End Set
        End Property


        Public Property EMailAmmiCon4() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.EMailAmmiCon4Column), dtBIL_001.EMailAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.EMailAmmiCon4Column), value, dtBIL_001.EMailAmmiCon4Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The Con5 group repeats the same pattern with bridator own columns. No property here
        ''' reads or writes across groups, so clearing one person's data needs every property of
        ''' that group set separately.
        ''' </summary>
        Public Property CodFisAmmiCon5() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CodFisAmmiCon5Column), dtBIL_001.CodFisAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CodFisAmmiCon5Column), value, dtBIL_001.CodFisAmmiCon5Column.ColumnName)
            End Set
        End Property


        Public Property CodComResAmmiCon5() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CodComResAmmiCon5Column), dtBIL_001.CodComResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CodComResAmmiCon5Column), value, dtBIL_001.CodComResAmmiCon5Column.ColumnName)
            End Set
        End Property


        Public Property ComResAmmiCon5() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.ComResAmmiCon5Column), dtBIL_001.ComResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.ComResAmmiCon5Column), value, dtBIL_001.ComResAmmiCon5Column.ColumnName)
            End Set
        End Property


        Public Property PrResAmmiCon5() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.PrResAmmiCon5Column), dtBIL_001.PrResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.PrResAmmiCon5Column), value, dtBIL_001.PrResAmmiCon5Column.ColumnName)
            End Set
        End Property


        Public Property CapResAmmiCon5() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CapResAmmiCon5Column), dtBIL_001.CapResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CapResAmmiCon5Column), value, dtBIL_001.CapResAmmiCon5Column.ColumnName)
            End Set
        End Property


        Public Property IndResAmmiCon5() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.IndResAmmiCon5Column), dtBIL_001.IndResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.IndResAmmiCon5Column), value, dtBIL_001.IndResAmmiCon5Column.ColumnName)
            End Set
        End Property


        Public Property TelefonoAmmiCon5() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.TelefonoAmmiCon5Column), dtBIL_001.TelefonoAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.TelefonoAmmiCon5Column), value, dtBIL_001.TelefonoAmmiCon5Column.ColumnName)
            End Set
        End Property


        Public Property EMailAmmiCon5() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.EMailAmmiCon5Column), dtBIL_001.EMailAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.EMailAmmiCon5Column), value, dtBIL_001.EMailAmmiCon5Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The PresDir block uses the same field order as the Con groups but bridator own column
        ''' names without a number suffix. Code that loops over the groups by suffix will not reach
        ''' these columns.
        ''' </summary>
        Public Property CodFisPresDir() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CodFisPresDirColumn), dtBIL_001.CodFisPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CodFisPresDirColumn), value, dtBIL_001.CodFisPresDirColumn.ColumnName)
            End Set
        End Property


        Public Property CodComResPresDir() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CodComResPresDirColumn), dtBIL_001.CodComResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CodComResPresDirColumn), value, dtBIL_001.CodComResPresDirColumn.ColumnName)
            End Set
        End Property


        Public Property ComResPresDir() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.ComResPresDirColumn), dtBIL_001.ComResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.ComResPresDirColumn), value, dtBIL_001.ComResPresDirColumn.ColumnName)
            End Set
        End Property


        Public Property PrResPresDir() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.PrResPresDirColumn), dtBIL_001.PrResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.PrResPresDirColumn), value, dtBIL_001.PrResPresDirColumn.ColumnName)
            End Set
        End Property


        Public Property CapResPresDir() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CapResPresDirColumn), dtBIL_001.CapResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CapResPresDirColumn), value, dtBIL_001.CapResPresDirColumn.ColumnName)
            End Set
        End Property


        Public Property IndResPresDir() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.IndResPresDirColumn), dtBIL_001.IndResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.IndResPresDirColumn), value, dtBIL_001.IndResPresDirColumn.ColumnName)
            End Set
        End Property


        Public Property TelefonoPresDir() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.TelefonoPresDirColumn), dtBIL_001.TelefonoPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.TelefonoPresDirColumn), value, dtBIL_001.TelefonoPresDirColumn.ColumnName)
            End Set
        End Property


        Public Property EMailPresDir() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.EMailPresDirColumn), dtBIL_001.EMailPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.EMailPresDirColumn), value, dtBIL_001.EMailPresDirColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The PresDel block follows the same pattern with bridator own columns. As elsewhere, the
        ''' town code and the town name are set independently.
        ''' </summary>
        Public Property CodFisPresDel() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CodFisPresDelColumn), dtBIL_001.CodFisPresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CodFisPresDelColumn), value, dtBIL_001.CodFisPresDelColumn.ColumnName)
            End Set
        End Property


        Public Property CodComResPresDel() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.CodComResPresDelColumn), dtBIL_001.CodComResPresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.CodComResPresDelColumn), value, dtBIL_001.CodComResPresDelColumn.ColumnName)
            End Set
        End Property


        Public Property ComResPresDel() As String
            Get
                Return GetFieldString(Me.Item(dtBIL_001.ComResPresDelColumn), dtBIL_001.ComResPresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dtBIL_001.ComResPresDelColumn), value, dtBIL_001.ComResPresDelColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
