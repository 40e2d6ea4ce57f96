Imports System
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data

Partial Public Class dsTmpTraSP
    Inherits DataSetBase

    Partial Public Class X816ISDataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Public ReadOnly Property X816_CodFisColumn() As DataColumn
            Get
                Return dcX816_CodFis
            End Get
        End Property

        Public ReadOnly Property X816_SubInsColumn() As DataColumn
            Get
                Return dcX816_SubIns
            End Get
        End Property

        Public ReadOnly Property X816_IniPerColumn() As DataColumn
            Get
                Return dcX816_IniPer
            End Get
        End Property

        Public ReadOnly Property X816_FinPerColumn() As DataColumn
            Get
                Return dcX816_FinPer
            End Get
        End Property

        Public ReadOnly Property X816_SimulazioneColumn() As DataColumn
            Get
                Return dcX816_Simulazione
            End Get
        End Property

        Public ReadOnly Property X816_TipoDichColumn() As DataColumn
            Get
                Return dcX816_TipoDich
            End Get
        End Property

        Public ReadOnly Property X816_CodFiscaleColumn() As DataColumn
            Get
                Return dcX816_CodFiscale
            End Get
        End Property

        Public ReadOnly Property X816_GEIEColumn() As DataColumn
            Get
                Return dcX816_GEIE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As X816ISRow
            Get
                Return CType(Rows(index), X816ISRow)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            Dim tab As X816ISDataTable

            ' The base Clone copies the column schema but leaves this clone's typed column fields
            ' unset.
            tab = CType(MyBase.Clone, X816ISDataTable)
            ' Rebinds the column fields to the clone's own columns. Without this, every
            ' X816_...Column property on the clone returns Nothing.
            tab.InitVars()
            Return tab
        End Function

        Public Function NewX816ISRow() As X816ISRow
            Return CType(NewRow, X816ISRow)
        End Function

        Public Sub RemoveX816ISRow(ByVal row As X816ISRow)
            Rows.Remove(row)
        End Sub

        Public Sub AddX816ISRow(ByVal row As X816ISRow)
            Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Makes NewRow build an X816ISRow, so the CType in NewX816ISRow and Item succeeds instead
        ''' of throwing InvalidCastException.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New X816ISRow(builder)
        End Function

        ''' <summary>
        ''' Must name the same type that NewRowFromBuilder creates, because DataTable uses it for
        ''' typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(X816ISRow)
        End Function

        ''' <summary>
        ''' ExtendedProperties returns Nothing for a missing key, and CType turns that into 0. A
        ''' column without this entry therefore reads as 0 instead of raising an error.
        ''' </summary>
        Overloads ReadOnly Property ExtTipoCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoCampoOrg"), Integer)
            End Get
        End Property

        Overloads ReadOnly Property ExtLenCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenCampoOrg"), Integer)
            End Get
        End Property

        Overloads ReadOnly Property ExtLenDec(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenDec"), Integer)
            End Get
        End Property

        Overloads ReadOnly Property ExtTipoValidita(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoValidita"), Integer)
            End Get
        End Property

        Public ReadOnly Property RetLenTab() As Integer
            Get
                Return 61
            End Get
        End Property

        Overloads ReadOnly Property ExtDescrizioneOrg(ByVal dc As DataColumn) As String
            Get
                ' Returns Nothing when the column has no "ExtDescrizioneOrg" entry.
                Return CType(dc.ExtendedProperties("ExtDescrizioneOrg"), String)
            End Get
        End Property

    End Class

    '''<summary>
    ''' Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class X816ISRow
        Inherits DataRow

        Private dtX816IS As X816ISDataTable

        ''' <summary>
        ''' The DataRowBuilder has already linked the row to bridator table. The cast caches that table
        ''' as the typed X816ISDataTable so the properties can reach bridator column fields.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.new(rb)
            dtX816IS = CType(Table, X816ISDataTable)
        End Sub

        Public Property X816_DB7502024TCO() As String
            Get
                ' A DBNull cell cannot be cast to String and throws InvalidCastException, so a
                ' null cell reads back as "".
                Try
                    Return CType(Me.Item(dtX816IS.X816_DB7502024TCOColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' An empty string is stored as DBNull, and the getter turns DBNull back into "".
                ' Empty and null are therefore not told apart.
                If Value = "" Then
                    Me.Item(dtX816IS.X816_DB7502024TCOColumn) = System.Convert.DBNull
                Else
                    Me.Item(dtX816IS.X816_DB7502024TCOColumn) = Left(Value, 0)
                End If
            End Set

        End Property

        Public Property X816_FLAG() As String
            Get
                Try
                    Return CType(Me.Item(dtX816IS.X816_FLAGColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me.Item(dtX816IS.X816_FLAGColumn) = System.Convert.DBNull
                Else
                    ' Left cuts the value to the column width before storing it. "AB" is stored as
                    ' "A".
                    Me.Item(dtX816IS.X816_FLAGColumn) = Left(Value, 1)
                End If
            End Set

        End Property

        Public Property X816_Chiave() As String
            Get
                Try
                    Return CType(Me.Item(dtX816IS.X816_ChiaveColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me.Item(dtX816IS.X816_ChiaveColumn) = System.Convert.DBNull
                Else
                    Me.Item(dtX816IS.X816_ChiaveColumn) = Left(Value, 2)
                End If
            End Set

        End Property

        Public Property X816_CodFis() As String
            Get
                Try
                    Return CType(Me.Item(dtX816IS.X816_CodFisColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me.Item(dtX816IS.X816_CodFisColumn) = System.Convert.DBNull
                Else
                    ' Cuts the value to 11 characters, so an overlong code is shortened rather
                    ' than rejected. "123456789012345" is stored as "12345678901".
                    Me.Item(dtX816IS.X816_CodFisColumn) = Left(Value, 11)
                End If
            End Set

        End Property

        Public Property X816_SubIns() As String
            Get
                Try
                    Return CType(Me.Item(dtX816IS.X816_SubInsColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me.Item(dtX816IS.X816_SubInsColumn) = System.Convert.DBNull
                Else
                    Me.Item(dtX816IS.X816_SubInsColumn) = Left(Value, 1)
                End If
            End Set

        End Property

        Public Property X816_IniPer() As Date
            Get
                Try
                    ' Casting a DBNull cell to Date throws InvalidCastException, so a null cell
                    ' reads back as New Date (00:00 on 1 January of year 1).
                    Return CType(Me.Item(dtX816IS.X816_IniPerColumn), Date)
                Catch e As InvalidCastException
                    Return New Date
                End Try
            End Get
            Set(ByVal Value As Date)
                ' New Date works as the null marker in both directions. That date can never be
                ' stored as a real value, and an unset period reads back as New Date.
                If Value = New Date Then
                    Me.Item(dtX816IS.X816_IniPerColumn) = System.Convert.DBNull
                Else
                    Me.Item(dtX816IS.X816_IniPerColumn) = Value
                End If
            End Set

        End Property

        Public Property X816_FinPer() As Date
            Get
                Try
                    Return CType(Me.Item(dtX816IS.X816_FinPerColumn), Date)
                Catch e As InvalidCastException
                    Return New Date
                End Try
            End Get
            Set(ByVal Value As Date)
                If Value = New Date Then
                    Me.Item(dtX816IS.X816_FinPerColumn) = System.Convert.DBNull
                Else
                    Me.Item(dtX816IS.X816_FinPerColumn) = Value
                End If
            End Set

        End Property

        Public Property X816_Simulazione() As Boolean
            Get
                Try
                    ' A DBNull cell reads back as Nothing, which for Boolean is False.
                    Return CType(Me.Item(dtX816IS.X816_SimulazioneColumn), Boolean)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' For a Boolean, Nothing equals False. Setting False therefore stores DBNull and
                ' setting True stores True, and both False and null read back as False.
                If Value = Nothing Then
                    Me.Item(dtX816IS.X816_SimulazioneColumn) = System.Convert.DBNull
                Else
                    Me.Item(dtX816IS.X816_SimulazioneColumn) = Value
                End If
            End Set

        End Property

        Public Property X816_TipoDich() As String
            Get
                Try
                    Return CType(Me.Item(dtX816IS.X816_TipoDichColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me.Item(dtX816IS.X816_TipoDichColumn) = System.Convert.DBNull
                Else
                    Me.Item(dtX816IS.X816_TipoDichColumn) = Left(Value, 1)
                End If
            End Set

        End Property

        Public Property X816_CodFiscale() As String
            Get
                Try
                    Return CType(Me.Item(dtX816IS.X816_CodFiscaleColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me.Item(dtX816IS.X816_CodFiscaleColumn) = System.Convert.DBNull
                Else
                    ' Cuts the value to 16 characters before storing it.
                    Me.Item(dtX816IS.X816_CodFiscaleColumn) = Left(Value, 16)
                End If
            End Set

        End Property

        Public Property X816_GEIE() As Decimal
            Get
                Try
                    ' A DBNull cell reads back as Nothing, which for Decimal is 0.
                    Return CType(Me.Item(dtX816IS.X816_GEIEColumn), Decimal)
                Catch e As InvalidCastException
                    Return Nothing
                End Try
            End Get
            Set(ByVal Value As Decimal)
                ' For a Decimal, Nothing equals 0. Setting 0 therefore stores DBNull, and a null
                ' cell reads back as 0, so zero and null cannot be told apart.
                If Value = Nothing Then
                    Me.Item(dtX816IS.X816_GEIEColumn) = System.Convert.DBNull
                Else
                    Me.Item(dtX816IS.X816_GEIEColumn) = Value
                End If
            End Set

        End Property
    End Class

    '''<summary>
    ''' Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class X817RXDataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Private dcX817_DB7502024TCO As DataColumn
        Private dcX817_FLAG As DataColumn
        Private dcX817_Chiave As DataColumn
        Private dcX817_CodFis As DataColumn
        Private dcX817_SubIns As DataColumn
        Private dcX817_IniPer As DataColumn
        Private dcX817_FinPer As DataColumn
        Private dcX817_Simulazione As DataColumn
        Private dcX817_TipoDich As DataColumn
        Private dcX817_CompVO As DataColumn

        ''' <summary>
        ''' This constructor builds the full schema through InitClass. The typed column fields are
        ''' set as the columns are created, so InitVars is not needed here.
        ''' </summary>
        Friend Sub New()
            MyBase.New("X817RX")
            InitClass()
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub

        ''' <summary>
        ''' This constructor does not call InitClass, so the table starts with no columns. The
        ''' column fields stay Nothing until the columns exist and InitVars binds them.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub

        ''' <summary>
        ''' Looks the columns up by name. Any column not yet present leaves bridator field as Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcX817_DB7502024TCO = MyBase.Columns("X817_DB7502024TCO")
            Me.dcX817_FLAG = MyBase.Columns("X817_FLAG")
            Me.dcX817_Chiave = MyBase.Columns("X817_Chiave")
            Me.dcX817_CodFis = MyBase.Columns("X817_CodFis")
            Me.dcX817_SubIns = MyBase.Columns("X817_SubIns")
            Me.dcX817_IniPer = MyBase.Columns("X817_IniPer")
            Me.dcX817_FinPer = MyBase.Columns("X817_FinPer")
            Me.dcX817_Simulazione = MyBase.Columns("X817_Simulazione")
            Me.dcX817_TipoDich = MyBase.Columns("X817_TipoDich")
            Me.dcX817_CompVO = MyBase.Columns("X817_CompVO")
        End Sub

        ''' <summary>
        ''' Columns are added in this order, so their ordinals run from X817_DB7502024TCO at 0 to
        ''' X817_CompVO at 9.
        ''' </summary>
        Private Sub InitClass()
            Me.dcX817_DB7502024TCO = New DataColumn("X817_DB7502024TCO", GetType(String), Nothing, MappingType.Element)
            ' Each column carries the same five extended properties, which the Ext... accessors
            ' read back by key.
            Me.dcX817_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            ' This column's source length is 0, so it adds nothing to RetLenTab.
            Me.dcX817_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            Me.dcX817_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX817_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX817_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "QUADRO RX (Contabilita')")
            MyBase.Columns.Add(Me.dcX817_DB7502024TCO)
            Me.dcX817_FLAG = New DataColumn("X817_FLAG", GetType(String), Nothing, MappingType.Element)
            ' MaxLength matches ExtLenCampoOrg. The row setter's Left(Value, 1) keeps assigned
            ' values within this limit.
            Me.dcX817_FLAG.MaxLength = 1
            Me.dcX817_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            Me.dcX817_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX817_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX817_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX817_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")
            MyBase.Columns.Add(Me.dcX817_FLAG)
            Me.dcX817_Chiave = New DataColumn("X817_Chiave", GetType(String), Nothing, MappingType.Element)
            Me.dcX817_Chiave.MaxLength = 2
            Me.dcX817_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX817_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX817_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX817_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX817_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")
            MyBase.Columns.Add(Me.dcX817_Chiave)
            Me.dcX817_CodFis = New DataColumn("X817_CodFis", GetType(String), Nothing, MappingType.Element)
            Me.dcX817_CodFis.MaxLength = 11
            Me.dcX817_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX817_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            Me.dcX817_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX817_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX817_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX817_CodFis)
            Me.dcX817_SubIns = New DataColumn("X817_SubIns", GetType(String), Nothing, MappingType.Element)
            Me.dcX817_SubIns.MaxLength = 1
            Me.dcX817_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX817_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX817_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX817_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX817_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX817_SubIns)
            Me.dcX817_IniPer = New DataColumn("X817_IniPer", GetType(Date), Nothing, MappingType.Element)
            ' The two period dates each take 8 in ExtLenCampoOrg, though their values are Date and
            ' not String.
            Me.dcX817_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX817_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX817_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX817_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX817_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX817_IniPer)
            Me.dcX817_FinPer = New DataColumn("X817_FinPer", GetType(Date), Nothing, MappingType.Element)
            Me.dcX817_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX817_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX817_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX817_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX817_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")
            MyBase.Columns.Add(Me.dcX817_FinPer)
            Me.dcX817_Simulazione = New DataColumn("X817_Simulazione", GetType(Boolean), Nothing, MappingType.Element)
            ' New rows start as False instead of DBNull. Because the row setter maps False to
            ' DBNull, an explicit assignment of False still leaves the cell null.
            Me.dcX817_Simulazione.DefaultValue = CType(False, Boolean)
            Me.dcX817_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            ' This Boolean column counts as one position in the record length.
            Me.dcX817_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX817_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX817_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX817_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX817_Simulazione)
            Me.dcX817_TipoDich = New DataColumn("X817_TipoDich", GetType(String), Nothing, MappingType.Element)
            Me.dcX817_TipoDich.MaxLength = 1
            Me.dcX817_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX817_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX817_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX817_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX817_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")
            MyBase.Columns.Add(Me.dcX817_TipoDich)
            Me.dcX817_CompVO = New DataColumn("X817_CompVO", GetType(Boolean), Nothing, MappingType.Element)
            ' Same default rule as X817_Simulazione: a new row holds False until it is changed.
            Me.dcX817_CompVO.DefaultValue = CType(False, Boolean)
            Me.dcX817_CompVO.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX817_CompVO.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX817_CompVO.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX817_CompVO.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX817_CompVO.ExtendedProperties.Add("ExtDescrizioneOrg", "IVA solo VO")
            MyBase.Columns.Add(Me.dcX817_CompVO)
        End Sub

        Public ReadOnly Property X817_DB7502024TCOColumn() As DataColumn
            Get
                Return Me.dcX817_DB7502024TCO
            End Get
        End Property

        Public ReadOnly Property X817_FLAGColumn() As DataColumn
            Get
                Return Me.dcX817_FLAG
            End Get
        End Property

        Public ReadOnly Property X817_ChiaveColumn() As DataColumn
            Get
                Return Me.dcX817_Chiave
            End Get
        End Property

        Public ReadOnly Property X817_CodFisColumn() As DataColumn
            Get
                Return Me.dcX817_CodFis
            End Get
        End Property

        Public ReadOnly Property X817_SubInsColumn() As DataColumn
            Get
                Return Me.dcX817_SubIns
            End Get
        End Property

        Public ReadOnly Property X817_IniPerColumn() As DataColumn
            Get
                Return Me.dcX817_IniPer
            End Get
        End Property

        Public ReadOnly Property X817_FinPerColumn() As DataColumn
            Get
                Return Me.dcX817_FinPer
            End Get
        End Property

        Public ReadOnly Property X817_SimulazioneColumn() As DataColumn
            Get
                Return Me.dcX817_Simulazione
            End Get
        End Property

        Public ReadOnly Property X817_TipoDichColumn() As DataColumn
            Get
                Return Me.dcX817_TipoDich
            End Get
        End Property

        Public ReadOnly Property X817_CompVOColumn() As DataColumn
            Get
                Return Me.dcX817_CompVO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As X817RXRow
            Get
                Return CType(Me.Rows(index), X817RXRow)
            End Get
        End Property

        ''' <summary>
        ''' Same reason as X816ISDataTable.Clone: InitVars must run on the clone to bind bridator column
        ''' fields.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim tab As X817RXDataTable

            tab = CType(MyBase.Clone, X817RXDataTable)
            tab.InitVars()
            Return tab
        End Function

        Public Function NewX817RXRow() As X817RXRow
            Return CType(Me.NewRow, X817RXRow)
        End Function

        Public Sub RemoveX817RXRow(ByVal row As X817RXRow)
            Me.Rows.Remove(row)
        End Sub

        Public Sub AddX817RXRow(ByVal row As X817RXRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Keeps NewRow and the typed accessors consistent by always creating X817RXRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New X817RXRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(X817RXRow)
        End Function

        ''' <summary>
        ''' A missing key gives 0, through CType(Nothing, Integer).
        ''' </summary>
        Overloads ReadOnly Property ExtTipoCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoCampoOrg"), Integer)
            End Get
        End Property

        Overloads ReadOnly Property ExtLenCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenCampoOrg"), Integer)
            End Get
        End Property

        Overloads ReadOnly Property ExtLenDec(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenDec"), Integer)
            End Get
        End Property

        Overloads ReadOnly Property ExtTipoValidita(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoValidita"), Integer)
            End Get
        End Property

        Public ReadOnly Property RetLenTab() As Integer
            Get
                ' Equals the sum of ExtLenCampoOrg over this table's columns: 0 + 1 + 2 + 11 + 1 +
                ' 8 + 8 + 1 + 1 + 1 = 34. Change it whenever a column length is added or changed.
                Return 34
            End Get
        End Property

        Overloads ReadOnly Property ExtDescrizioneOrg(ByVal dc As DataColumn) As String
            Get
                Return CType(dc.ExtendedProperties("ExtDescrizioneOrg"), String)
            End Get
        End Property
    End Class

    '''<summary>
    ''' Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class X817RXRow
        Inherits DataRow

        ''' <summary>
        ''' The row's Table is the X817RXDataTable that created it through NewRowFromBuilder, so
        ''' this cast holds for rows made by that table.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.new(rb)
            Me.dtX817RX = CType(Me.Table, X817RXDataTable)
        End Sub

        Public Property X817_DB7502024TCO() As String
            Get
                Try
                    Return CType(Me.Item(Me.dtX817RX.X817_DB7502024TCOColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me.Item(Me.dtX817RX.X817_DB7502024TCOColumn) = System.Convert.DBNull
                Else
                    Me.Item(Me.dtX817RX.X817_DB7502024TCOColumn) = Left(Value, 0)
                End If
            End Set

        End Property

        Public Property X817_FLAG() As String
            Get
                ' A DBNull cell throws InvalidCastException on the String cast and reads back as
                ' "".
                Try
                    Return CType(Me.Item(Me.dtX817RX.X817_FLAGColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' An empty string and DBNull are the same to this property: "" is stored as DBNull
                ' and DBNull reads back as "".
                If Value = "" Then
                    Me.Item(Me.dtX817RX.X817_FLAGColumn) = System.Convert.DBNull
                Else
                    ' Cuts the value to the column's MaxLength of 1 so the DataColumn length check
                    ' does not throw.
                    Me.Item(Me.dtX817RX.X817_FLAGColumn) = Left(Value, 1)
                End If
            End Set

        End Property

        Public Property X817_Chiave() As String
            Get
                Try
                    Return CType(Me.Item(Me.dtX817RX.X817_ChiaveColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me.Item(Me.dtX817RX.X817_ChiaveColumn) = System.Convert.DBNull
                Else
                    ' Cuts the value to the column's MaxLength of 2. "ABC" is stored as "AB".
                    Me.Item(Me.dtX817RX.X817_ChiaveColumn) = Left(Value, 2)
                End If
            End Set

        End Property

    End Class

End Class
