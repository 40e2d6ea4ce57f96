Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' The properties in this class all follow one pattern. The column object comes from the
        ''' owning table, and the column name is taken from that same object rather than typed as a
        ''' literal. Renaming a column in the table therefore keeps every accessor in step. Each
        ''' person-group has the same eight columns in the same order: CodFis, CodComRes, ComRes,
        ''' PrRes, CapRes, IndRes, Telefono, EMail.
        ''' </summary>
        Public Property CodFisAmmiCon3() As String
            Get
                ' The raw cell is read with the DataRow indexer for the current version and handed
                ' to the base helper along with the column name. Reading a row that has been
                ' deleted throws before the helper runs, because bridator current version is
                ' inaccessible.
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiCon3Column), Me.dtBIL_001.CodFisAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The setter reads the cell through the indexer before calling SetField. A write
                ' to a deleted row therefore fails on that read, not inside SetField. The new
                ' value is passed as given, with no trimming or length check here.
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiCon3Column), value, Me.dtBIL_001.CodFisAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodComResAmmiCon3 and ComResAmmiCon3 are separate columns. Setting one never changes the
        ''' other, so any code that needs them to agree must write both.
        ''' </summary>
        Public Property CodComResAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiCon3Column), Me.dtBIL_001.CodComResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiCon3Column), value, Me.dtBIL_001.CodComResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This column is independent of CodComResAmmiCon3. It is read and written only through bridator
        ''' own column.
        ''' </summary>
        Public Property ComResAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiCon3Column), Me.dtBIL_001.ComResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiCon3Column), value, Me.dtBIL_001.ComResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiCon3Column), Me.dtBIL_001.PrResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiCon3Column), value, Me.dtBIL_001.PrResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiCon3Column), Me.dtBIL_001.CapResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiCon3Column), value, Me.dtBIL_001.CapResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiCon3Column), Me.dtBIL_001.IndResAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiCon3Column), value, Me.dtBIL_001.IndResAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiCon3Column), Me.dtBIL_001.TelefonoAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiCon3Column), value, Me.dtBIL_001.TelefonoAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is the last column of the Con3 group. The Con4 group that follows repeats the same
        ''' eight columns with the suffix changed.
        ''' </summary>
        Public Property EMailAmmiCon3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiCon3Column), Me.dtBIL_001.EMailAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiCon3Column), value, Me.dtBIL_001.EMailAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The Con4 group mirrors Con3 column for column. A change to one group's accessors has to
        ''' be repeated in the others, because nothing here is shared except the base helpers.
        ''' </summary>
        Public Property CodFisAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiCon4Column), Me.dtBIL_001.CodFisAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiCon4Column), value, Me.dtBIL_001.CodFisAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' As with the Con3 pair, CodComResAmmiCon4 and ComResAmmiCon4 are stored and updated
        ''' separately.
        ''' </summary>
        Public Property CodComResAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiCon4Column), Me.dtBIL_001.CodComResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiCon4Column), value, Me.dtBIL_001.CodComResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiCon4Column), Me.dtBIL_001.ComResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiCon4Column), value, Me.dtBIL_001.ComResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiCon4Column), Me.dtBIL_001.PrResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiCon4Column), value, Me.dtBIL_001.PrResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiCon4Column), Me.dtBIL_001.CapResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiCon4Column), value, Me.dtBIL_001.CapResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiCon4Column), Me.dtBIL_001.IndResAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiCon4Column), value, Me.dtBIL_001.IndResAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiCon4Column), Me.dtBIL_001.TelefonoAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiCon4Column), value, Me.dtBIL_001.TelefonoAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiCon4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiCon4Column), Me.dtBIL_001.EMailAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiCon4Column), value, Me.dtBIL_001.EMailAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The Con5 group uses the same eight-column layout as Con3 and Con4.
        ''' </summary>
        Public Property CodFisAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisAmmiCon5Column), Me.dtBIL_001.CodFisAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodFisAmmiCon5Column), value, Me.dtBIL_001.CodFisAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodComResAmmiCon5 and ComResAmmiCon5 are written independently of each other.
        ''' </summary>
        Public Property CodComResAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResAmmiCon5Column), Me.dtBIL_001.CodComResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComResAmmiCon5Column), value, Me.dtBIL_001.CodComResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property ComResAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResAmmiCon5Column), Me.dtBIL_001.ComResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComResAmmiCon5Column), value, Me.dtBIL_001.ComResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property PrResAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResAmmiCon5Column), Me.dtBIL_001.PrResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.PrResAmmiCon5Column), value, Me.dtBIL_001.PrResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property CapResAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResAmmiCon5Column), Me.dtBIL_001.CapResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CapResAmmiCon5Column), value, Me.dtBIL_001.CapResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property IndResAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResAmmiCon5Column), Me.dtBIL_001.IndResAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.IndResAmmiCon5Column), value, Me.dtBIL_001.IndResAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoAmmiCon5Column), Me.dtBIL_001.TelefonoAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoAmmiCon5Column), value, Me.dtBIL_001.TelefonoAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property EMailAmmiCon5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailAmmiCon5Column), Me.dtBIL_001.EMailAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.EMailAmmiCon5Column), value, Me.dtBIL_001.EMailAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The PresDir group uses the same column layout as the numbered groups, with the suffix
        ''' PresDir in place of a number. Code that loops over groups by number will not reach it.
        ''' </summary>
        Public Property CodFisPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisPresDirColumn), Me.dtBIL_001.CodFisPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodFisPresDirColumn), value, Me.dtBIL_001.CodFisPresDirColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodComResPresDir and ComResPresDir are separate columns, and setting one leaves the
        ''' other unchanged.
        ''' </summary>
        Public Property CodComResPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResPresDirColumn), Me.dtBIL_001.CodComResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComResPresDirColumn), value, Me.dtBIL_001.CodComResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComResPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResPresDirColumn), Me.dtBIL_001.ComResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComResPresDirColumn), value, Me.dtBIL_001.ComResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrResPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResPresDirColumn), Me.dtBIL_001.PrResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.PrResPresDirColumn), value, Me.dtBIL_001.PrResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapResPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResPresDirColumn), Me.dtBIL_001.CapResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CapResPresDirColumn), value, Me.dtBIL_001.CapResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndResPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResPresDirColumn), Me.dtBIL_001.IndResPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.IndResPresDirColumn), value, Me.dtBIL_001.IndResPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoPresDirColumn), Me.dtBIL_001.TelefonoPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.TelefonoPresDirColumn), value, Me.dtBIL_001.TelefonoPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property EMailPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailPresDirColumn), Me.dtBIL_001.EMailPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.EMailPresDirColumn), value, Me.dtBIL_001.EMailPresDirColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' In this file, the PresDel group has only CodFis, CodComRes and ComRes. Code that expects
        ''' the full eight-column layout should not assume the rest exist as properties here.
        ''' </summary>
        Public Property CodFisPresDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisPresDelColumn), Me.dtBIL_001.CodFisPresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodFisPresDelColumn), value, Me.dtBIL_001.CodFisPresDelColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodComResPresDel and ComResPresDel are stored in separate columns and are not kept in
        ''' step by these accessors.
        ''' </summary>
        Public Property CodComResPresDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResPresDelColumn), Me.dtBIL_001.CodComResPresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComResPresDelColumn), value, Me.dtBIL_001.CodComResPresDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComResPresDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResPresDelColumn), Me.dtBIL_001.ComResPresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComResPresDelColumn), value, Me.dtBIL_001.ComResPresDelColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
