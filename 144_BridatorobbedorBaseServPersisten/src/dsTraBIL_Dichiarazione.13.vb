Option Strict On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_001Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each property follows one pattern. The getter reads the cell through the DataRow indexer
        ''' keyed by the DataColumn object, and the setter writes through SetField. The column
        ''' object and the column name both come from the same ...Column member, so the cell touched
        ''' and the name handed to the helper cannot refer to different fields.
        ''' </summary>
        Public Property ComResColleLiqui2() As String
            Get
                ' The raw cell comes back as Object, and with Option Strict On it cannot be
                ' returned as String without a conversion. That conversion is left to
                ' GetFieldString, so what callers see for an empty or DBNull field is decided
                ' there, not in this class.
                Return GetFieldString( _
                    Me(dtBIL_001.ComResColleLiqui2Column),dtBIL_001.ComResColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Value is passed to SetField unchanged. Any trimming, length check or null
                ' handling belongs to that helper, not to this setter. Indexing by DataColumn
                ' rather than by name avoids a string lookup. It also throws ArgumentException if
                ' the column belongs to a different table than this row.
                SetField(Me(dtBIL_001.ComResColleLiqui2Column), Value, dtBIL_001.ComResColleLiqui2Column.ColumnName)
            End Set
        End Property


        Public Property PrResColleLiqui2() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.PrResColleLiqui2Column),dtBIL_001.PrResColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.PrResColleLiqui2Column), Value, dtBIL_001.PrResColleLiqui2Column.ColumnName)
            End Set
        End Property


        Public Property CapResColleLiqui2() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CapResColleLiqui2Column),dtBIL_001.CapResColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CapResColleLiqui2Column), Value, dtBIL_001.CapResColleLiqui2Column.ColumnName)
            End Set
        End Property


        Public Property IndResColleLiqui2() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.IndResColleLiqui2Column),dtBIL_001.IndResColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.IndResColleLiqui2Column), Value, dtBIL_001.IndResColleLiqui2Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Phone and e-mail are plain String columns, and this class applies no format check to
        ''' them. Whatever text reaches the setter is handed on as it is.
        ''' </summary>
        Public Property TelefonoColleLiqui2() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.TelefonoColleLiqui2Column),dtBIL_001.TelefonoColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.TelefonoColleLiqui2Column), Value, dtBIL_001.TelefonoColleLiqui2Column.ColumnName)
            End Set
        End Property


        Public Property EMailColleLiqui2() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.EMailColleLiqui2Column),dtBIL_001.EMailColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.EMailColleLiqui2Column), Value, dtBIL_001.EMailColleLiqui2Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' From here the same eight fields repeat for sets 3, 4 and 5, in the same order as set 2.
        ''' If a column is added or renamed in one numbered set, the matching column in every other
        ''' set and bridator ...Column accessor on the table must change with it. Otherwise these
        ''' properties no longer compile.
        ''' </summary>
        Public Property CodFisColleLiqui3() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CodFisColleLiqui3Column),dtBIL_001.CodFisColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CodFisColleLiqui3Column), Value, dtBIL_001.CodFisColleLiqui3Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' CodComResColleLiqui3 and ComResColleLiqui3 are separate columns, and neither setter
        ''' touches the other. Code that changes one must set the other itself if the two are meant
        ''' to agree. The same holds for every numbered set and for the Pres fields.
        ''' </summary>
        Public Property CodComResColleLiqui3() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CodComResColleLiqui3Column),dtBIL_001.CodComResColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CodComResColleLiqui3Column), Value, dtBIL_001.CodComResColleLiqui3Column.ColumnName)
            End Set
        End Property


        Public Property ComResColleLiqui3() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.ComResColleLiqui3Column),dtBIL_001.ComResColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.ComResColleLiqui3Column), Value, dtBIL_001.ComResColleLiqui3Column.ColumnName)
            End Set
        End Property


        Public Property PrResColleLiqui3() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.PrResColleLiqui3Column),dtBIL_001.PrResColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.PrResColleLiqui3Column), Value, dtBIL_001.PrResColleLiqui3Column.ColumnName)
            End Set
        End Property


        Public Property CapResColleLiqui3() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CapResColleLiqui3Column),dtBIL_001.CapResColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CapResColleLiqui3Column), Value, dtBIL_001.CapResColleLiqui3Column.ColumnName)
            End Set
        End Property


        Public Property IndResColleLiqui3() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.IndResColleLiqui3Column),dtBIL_001.IndResColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.IndResColleLiqui3Column), Value, dtBIL_001.IndResColleLiqui3Column.ColumnName)
            End Set
        End Property


        Public Property TelefonoColleLiqui3() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.TelefonoColleLiqui3Column),dtBIL_001.TelefonoColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.TelefonoColleLiqui3Column), Value, dtBIL_001.TelefonoColleLiqui3Column.ColumnName)
            End Set
        End Property


        Public Property EMailColleLiqui3() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.EMailColleLiqui3Column),dtBIL_001.EMailColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.EMailColleLiqui3Column), Value, dtBIL_001.EMailColleLiqui3Column.ColumnName)
            End Set
        End Property


        Public Property CodFisColleLiqui4() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CodFisColleLiqui4Column),dtBIL_001.CodFisColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CodFisColleLiqui4Column), Value, dtBIL_001.CodFisColleLiqui4Column.ColumnName)
            End Set
        End Property


        Public Property CodComResColleLiqui4() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CodComResColleLiqui4Column),dtBIL_001.CodComResColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CodComResColleLiqui4Column), Value, dtBIL_001.CodComResColleLiqui4Column.ColumnName)
            End Set
        End Property


        Public Property ComResColleLiqui4() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.ComResColleLiqui4Column),dtBIL_001.ComResColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.ComResColleLiqui4Column), Value, dtBIL_001.ComResColleLiqui4Column.ColumnName)
            End Set
        End Property


        Public Property PrResColleLiqui4() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.PrResColleLiqui4Column),dtBIL_001.PrResColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.PrResColleLiqui4Column), Value, dtBIL_001.PrResColleLiqui4Column.ColumnName)
            End Set
        End Property


        Public Property CapResColleLiqui4() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CapResColleLiqui4Column),dtBIL_001.CapResColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CapResColleLiqui4Column), Value, dtBIL_001.CapResColleLiqui4Column.ColumnName)
            End Set
        End Property


        Public Property IndResColleLiqui4() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.IndResColleLiqui4Column),dtBIL_001.IndResColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.IndResColleLiqui4Column), Value, dtBIL_001.IndResColleLiqui4Column.ColumnName)
            End Set
        End Property


        Public Property TelefonoColleLiqui4() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.TelefonoColleLiqui4Column),dtBIL_001.TelefonoColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.TelefonoColleLiqui4Column), Value, dtBIL_001.TelefonoColleLiqui4Column.ColumnName)
            End Set
        End Property


        Public Property EMailColleLiqui4() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.EMailColleLiqui4Column),dtBIL_001.EMailColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.EMailColleLiqui4Column), Value, dtBIL_001.EMailColleLiqui4Column.ColumnName)
            End Set
        End Property


        Public Property CodFisColleLiqui5() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CodFisColleLiqui5Column),dtBIL_001.CodFisColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CodFisColleLiqui5Column), Value, dtBIL_001.CodFisColleLiqui5Column.ColumnName)
            End Set
        End Property


        Public Property CodComResColleLiqui5() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CodComResColleLiqui5Column),dtBIL_001.CodComResColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CodComResColleLiqui5Column), Value, dtBIL_001.CodComResColleLiqui5Column.ColumnName)
            End Set
        End Property


        Public Property ComResColleLiqui5() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.ComResColleLiqui5Column),dtBIL_001.ComResColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.ComResColleLiqui5Column), Value, dtBIL_001.ComResColleLiqui5Column.ColumnName)
            End Set
        End Property


        Public Property PrResColleLiqui5() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.PrResColleLiqui5Column),dtBIL_001.PrResColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.PrResColleLiqui5Column), Value, dtBIL_001.PrResColleLiqui5Column.ColumnName)
            End Set
        End Property


        Public Property CapResColleLiqui5() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CapResColleLiqui5Column),dtBIL_001.CapResColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CapResColleLiqui5Column), Value, dtBIL_001.CapResColleLiqui5Column.ColumnName)
            End Set
        End Property


        Public Property IndResColleLiqui5() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.IndResColleLiqui5Column),dtBIL_001.IndResColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.IndResColleLiqui5Column), Value, dtBIL_001.IndResColleLiqui5Column.ColumnName)
            End Set
        End Property


        Public Property TelefonoColleLiqui5() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.TelefonoColleLiqui5Column),dtBIL_001.TelefonoColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.TelefonoColleLiqui5Column), Value, dtBIL_001.TelefonoColleLiqui5Column.ColumnName)
            End Set
        End Property


        Public Property EMailColleLiqui5() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.EMailColleLiqui5Column),dtBIL_001.EMailColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.EMailColleLiqui5Column), Value, dtBIL_001.EMailColleLiqui5Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' The chairman's fields use the suffix Pres with no number. A column name built from a set
        ''' number, as the ColleLiqui columns allow, never reaches these, so they must be handled on
        ''' their own.
        ''' </summary>
        Public Property CodFisPres() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CodFisPresColumn),dtBIL_001.CodFisPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CodFisPresColumn), Value, dtBIL_001.CodFisPresColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' As with the numbered sets, setting CodComResPres does not update ComResPres or
        ''' PrResPres. Each column changes only through bridator own setter.
        ''' </summary>
        Public Property CodComResPres() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CodComResPresColumn),dtBIL_001.CodComResPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CodComResPresColumn), Value, dtBIL_001.CodComResPresColumn.ColumnName)
            End Set
        End Property


        Public Property ComResPres() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.ComResPresColumn),dtBIL_001.ComResPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.ComResPresColumn), Value, dtBIL_001.ComResPresColumn.ColumnName)
            End Set
        End Property


        Public Property PrResPres() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.PrResPresColumn),dtBIL_001.PrResPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.PrResPresColumn), Value, dtBIL_001.PrResPresColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' All residence fields here are String, so any leading zeros in the stored text are kept
        ''' as written. Changing the column to a numeric type would drop them and also change the
        ''' getter's return type.
        ''' </summary>
        Public Property CapResPres() As String
            Get
                Return GetFieldString( _
                    Me(dtBIL_001.CapResPresColumn),dtBIL_001.CapResPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_001.CapResPresColumn), Value, dtBIL_001.CapResPresColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
