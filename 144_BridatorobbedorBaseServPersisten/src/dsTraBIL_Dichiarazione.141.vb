Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _BIL_301Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Each accessor in this row reaches bridator cell through the DataColumn object, not through a
        ''' string. The name it passes along is read from that same column object. Renaming a column
        ''' therefore cannot leave an accessor bound to a stale name, and the two arguments always
        ''' describe the same cell.
        ''' </summary>
        Public Property IndResAmmiCon2() As String
            Get
                ' Me(column) is evaluated before GetFieldString runs. On a deleted row, the read
                ' fails with DeletedRowInaccessibleException before the helper sees anything. A
                ' column from another table fails the same way, with ArgumentException.
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResAmmiCon2Column), Me.dtBIL_301.IndResAmmiCon2Column.ColumnName)
            End Get
            Set
                ' The current cell value is read first and passed to SetField along with the new
                ' Value. Because of that read, assigning on a deleted row fails just as reading it
                ' does. Every setter passes the same three arguments in the same order: current
                ' value, new value, column name.
                Me.SetField(Me(Me.dtBIL_301.IndResAmmiCon2Column), Value, Me.dtBIL_301.IndResAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoAmmiCon2Column), Me.dtBIL_301.TelefonoAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoAmmiCon2Column), Value, Me.dtBIL_301.TelefonoAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiCon2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailAmmiCon2Column), Me.dtBIL_301.EMailAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailAmmiCon2Column), Value, Me.dtBIL_301.EMailAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Each numbered slot repeats the same eight fields in the same order, CodFis through
        ''' EMail, with the slot number as suffix. A new slot needs a matching column on the table
        ''' for each of the eight properties. Without those columns, the accessors have nothing to
        ''' bind to.
        ''' </summary>
        Public Property CodFisAmmiCon3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodFisAmmiCon3Column), Me.dtBIL_301.CodFisAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodFisAmmiCon3Column), Value, Me.dtBIL_301.CodFisAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComResAmmiCon3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComResAmmiCon3Column), Me.dtBIL_301.CodComResAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodComResAmmiCon3Column), Value, Me.dtBIL_301.CodComResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiCon3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResAmmiCon3Column), Me.dtBIL_301.ComResAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResAmmiCon3Column), Value, Me.dtBIL_301.ComResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResAmmiCon3Column), Me.dtBIL_301.PrResAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResAmmiCon3Column), Value, Me.dtBIL_301.PrResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Postal codes, like phone numbers and tax codes, are typed as String so their exact text
        ''' is kept. With a numeric column, a code such as "00184" would be stored as 184 and lose
        ''' bridator leading zeros. A phone number would likewise lose a leading plus sign or any
        ''' spacing.
        ''' </summary>
        Public Property CapResAmmiCon3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResAmmiCon3Column), Me.dtBIL_301.CapResAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResAmmiCon3Column), Value, Me.dtBIL_301.CapResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResAmmiCon3Column), Me.dtBIL_301.IndResAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.IndResAmmiCon3Column), Value, Me.dtBIL_301.IndResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Phone values are stored as entered. Nothing here checks their format or length, so any
        ''' such rule has to be enforced before the value reaches this setter.
        ''' </summary>
        Public Property TelefonoAmmiCon3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoAmmiCon3Column), Me.dtBIL_301.TelefonoAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoAmmiCon3Column), Value, Me.dtBIL_301.TelefonoAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' E-mail is plain text as well. An empty string and a missing value are both passed
        ''' through to GetFieldString and SetField unchanged by this accessor.
        ''' </summary>
        Public Property EMailAmmiCon3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailAmmiCon3Column), Me.dtBIL_301.EMailAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailAmmiCon3Column), Value, Me.dtBIL_301.EMailAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property CodFisAmmiCon4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodFisAmmiCon4Column), Me.dtBIL_301.CodFisAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodFisAmmiCon4Column), Value, Me.dtBIL_301.CodFisAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComResAmmiCon4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComResAmmiCon4Column), Me.dtBIL_301.CodComResAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodComResAmmiCon4Column), Value, Me.dtBIL_301.CodComResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiCon4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResAmmiCon4Column), Me.dtBIL_301.ComResAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResAmmiCon4Column), Value, Me.dtBIL_301.ComResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResAmmiCon4Column), Me.dtBIL_301.PrResAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResAmmiCon4Column), Value, Me.dtBIL_301.PrResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiCon4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResAmmiCon4Column), Me.dtBIL_301.CapResAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResAmmiCon4Column), Value, Me.dtBIL_301.CapResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResAmmiCon4Column), Me.dtBIL_301.IndResAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.IndResAmmiCon4Column), Value, Me.dtBIL_301.IndResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoAmmiCon4Column), Me.dtBIL_301.TelefonoAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoAmmiCon4Column), Value, Me.dtBIL_301.TelefonoAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiCon4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailAmmiCon4Column), Me.dtBIL_301.EMailAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailAmmiCon4Column), Value, Me.dtBIL_301.EMailAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property CodFisAmmiCon5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodFisAmmiCon5Column), Me.dtBIL_301.CodFisAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodFisAmmiCon5Column), Value, Me.dtBIL_301.CodFisAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComResAmmiCon5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComResAmmiCon5Column), Me.dtBIL_301.CodComResAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodComResAmmiCon5Column), Value, Me.dtBIL_301.CodComResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiCon5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResAmmiCon5Column), Me.dtBIL_301.ComResAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResAmmiCon5Column), Value, Me.dtBIL_301.ComResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResAmmiCon5Column), Me.dtBIL_301.PrResAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResAmmiCon5Column), Value, Me.dtBIL_301.PrResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiCon5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResAmmiCon5Column), Me.dtBIL_301.CapResAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResAmmiCon5Column), Value, Me.dtBIL_301.CapResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResAmmiCon5Column), Me.dtBIL_301.IndResAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.IndResAmmiCon5Column), Value, Me.dtBIL_301.IndResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoAmmiCon5Column), Me.dtBIL_301.TelefonoAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoAmmiCon5Column), Value, Me.dtBIL_301.TelefonoAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiCon5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailAmmiCon5Column), Me.dtBIL_301.EMailAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailAmmiCon5Column), Value, Me.dtBIL_301.EMailAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This block has the same eight fields as the numbered slots, but ends in PresDir instead
        ''' of a number. Code that builds names as "AmmiCon" followed by a slot number will not
        ''' reach these fields, so they must be addressed by their own names.
        ''' </summary>
        Public Property CodFisPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodFisPresDirColumn), Me.dtBIL_301.CodFisPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodFisPresDirColumn), Value, Me.dtBIL_301.CodFisPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComResPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComResPresDirColumn), Me.dtBIL_301.CodComResPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodComResPresDirColumn), Value, Me.dtBIL_301.CodComResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComResPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResPresDirColumn), Me.dtBIL_301.ComResPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResPresDirColumn), Value, Me.dtBIL_301.ComResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrResPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResPresDirColumn), Me.dtBIL_301.PrResPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResPresDirColumn), Value, Me.dtBIL_301.PrResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapResPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResPresDirColumn), Me.dtBIL_301.CapResPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResPresDirColumn), Value, Me.dtBIL_301.CapResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndResPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResPresDirColumn), Me.dtBIL_301.IndResPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.IndResPresDirColumn), Value, Me.dtBIL_301.IndResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoPresDirColumn), Me.dtBIL_301.TelefonoPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoPresDirColumn), Value, Me.dtBIL_301.TelefonoPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property EMailPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailPresDirColumn), Me.dtBIL_301.EMailPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailPresDirColumn), Value, Me.dtBIL_301.EMailPresDirColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
