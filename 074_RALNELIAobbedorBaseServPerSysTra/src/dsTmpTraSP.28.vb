Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class X815RDDataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Public ReadOnly Property X815_D10AgriColumn() As DataColumn
            Get
                Return dcX815_D10Agri
            End Get
        End Property

        Public ReadOnly Property X815_D10ProdColumn() As DataColumn
            Get
                Return dcX815_D10Prod
            End Get
        End Property

        Public ReadOnly Property X815_D10FornColumn() As DataColumn
            Get
                Return dcX815_D10Forn
            End Get
        End Property

        Public ReadOnly Property X815_D10EnergiaRinnovColumn() As DataColumn
            Get
                Return dcX815_D10EnergiaRinnov
            End Get
        End Property

        Public ReadOnly Property X815_RitAccColumn() As DataColumn
            Get
                Return dcX815_RitAcc
            End Get
        End Property

        Public ReadOnly Property X815_D10EnoOleoColumn() As DataColumn
            Get
                Return dcX815_D10EnoOleo
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted that have not yet been accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows directly, so an index outside 0 to Count - 1 throws rather than returning
        ''' Nothing.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As X815RDRow
            Get
                Return CType(Me.Rows(index), X815RDRow)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            Dim cln As X815RDDataTable = CType(MyBase.Clone, X815RDDataTable)
            ' The cached column fields must be read again from the copy's own Columns. Otherwise
            ' the column properties of the clone would not refer to bridator columns.
            cln.InitVars()
            Return cln
        End Function

        Public Function NewX815RDRow() As X815RDRow
            Return CType(Me.NewRow, X815RDRow)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once instead of marking it Deleted, so the removal
        ''' leaves no pending change behind.
        ''' </summary>
        Public Sub RemoveX815RDRow(ByVal row As X815RDRow)
            Me.Rows.Remove(row)
        End Sub

        Public Sub AddX815RDRow(ByVal row As X815RDRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Yields untyped DataRow objects, deleted ones included. Reading a field of a deleted row
        ''' throws DeletedRowInaccessibleException, which the row getters do not catch.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Makes NewRow and loaded rows build X815RDRow, which keeps the casts in NewX815RDRow and
        ''' Item valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New X815RDRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(X815RDRow)
        End Function

        ''' <summary>
        ''' If the key is absent, Item returns Nothing and CType turns it into 0. A column without
        ''' metadata therefore reads as type, length, decimals or validity 0 rather than failing.
        ''' </summary>
        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As System.Data.DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties.Item("ExtTipoCampoOrg"), Integer)
            End Get
        End Property

        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As System.Data.DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties.Item("ExtLenCampoOrg"), Integer)
            End Get
        End Property

        Public ReadOnly Property ExtLenDec(ByVal dc As System.Data.DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties.Item("ExtLenDec"), Integer)
            End Get
        End Property

        Public ReadOnly Property ExtTipoValidita(ByVal dc As System.Data.DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties.Item("ExtTipoValidita"), Integer)
            End Get
        End Property

        ''' <summary>
        ''' The record width is a fixed constant and is not summed from the ExtLenCampoOrg values.
        ''' It must be changed by hand whenever a column is added or resized.
        ''' </summary>
        Public ReadOnly Property RetLenTab() As Integer
            Get
                Return (146)
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing when the column has no description.
        ''' </summary>
        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As System.Data.DataColumn) As String
            Get
                Return CType(dc.ExtendedProperties.Item("ExtDescrizioneOrg"), String)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Step-into skips the row accessors in the debugger.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class X815RDRow
        Inherits DataRow

        Private dtX815RD As X815RDDataTable

        ''' <summary>
        ''' Friend, so rows come only through the table's NewRowFromBuilder. The table is cast once
        ''' here so each accessor can use it directly.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)

            Me.dtX815RD = CType(Me.Table, X815RDDataTable)
        End Sub

        Public Property X815_DB7502024TCO() As String
            Get
                ' Only InvalidCastException is caught. A DBNull field fails the cast and reads as
                ' "", so a null field and a blank one look the same to callers. Other errors, such
                ' as reading a deleted row, still propagate.
                Try
                    Return (CType(Me(Me.dtX815RD.X815_DB7502024TCOColumn), String))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' In VB, Nothing compares equal to "", so both clear the field to DBNull instead
                ' of storing an empty string. The other string setters follow the same rule.
                If Value = "" Then
                    Me(Me.dtX815RD.X815_DB7502024TCOColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_DB7502024TCOColumn) = Left(Value, 0)
                End If
            End Set
        End Property

        Public Property X815_FLAG() As String
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_FLAGColumn), String))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX815RD.X815_FLAGColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_FLAGColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X815_Chiave() As String
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_ChiaveColumn), String))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX815RD.X815_ChiaveColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_ChiaveColumn) = Left(Value, 2)
                End If
            End Set
        End Property

        Public Property X815_CodFis() As String
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_CodFisColumn), String))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX815RD.X815_CodFisColumn) = System.Convert.DBNull
                Else
                    ' Longer input is cut without warning. A 16-character value keeps only bridator
                    ' first 11 characters, and a shorter value is stored whole.
                    Me(Me.dtX815RD.X815_CodFisColumn) = Left(Value, 11)
                End If
            End Set
        End Property

        Public Property X815_SubIns() As String
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_SubInsColumn), String))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX815RD.X815_SubInsColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_SubInsColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X815_IniPer() As Date
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_IniPerColumn), Date))
                Catch e As InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set(ByVal Value As Date)
                ' New Date(0) is 1 January 0001 at midnight, the same value as an unassigned Date.
                ' Passing it clears the field, and a null field reads back as it.
                If Value = New Date(0) Then
                    Me(Me.dtX815RD.X815_IniPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_IniPerColumn) = Value
                End If
            End Set
        End Property

        Public Property X815_FinPer() As Date
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_FinPerColumn), Date))
                Catch e As InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set(ByVal Value As Date)
                If Value = New Date(0) Then
                    Me(Me.dtX815RD.X815_FinPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_FinPerColumn) = Value
                End If
            End Set
        End Property

        Public Property X815_Simulazione() As Boolean
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_SimulazioneColumn), Boolean))
                Catch e As InvalidCastException
                    Return False
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' False is stored as DBNull, not False, so a null flag and an unchecked one read
                ' back alike. Code that reads the raw column must test for DBNull as well as
                ' False.
                If Value = False Then
                    Me(Me.dtX815RD.X815_SimulazioneColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_SimulazioneColumn) = Value
                End If
            End Set
        End Property

        Public Property X815_TipoDich() As String
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_TipoDichColumn), String))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX815RD.X815_TipoDichColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_TipoDichColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X815_RipCodif() As Boolean
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_RipCodifColumn), Boolean))
                Catch e As InvalidCastException
                    Return False
                End Try
            End Get
            Set(ByVal Value As Boolean)
                If Value = False Then
                    Me(Me.dtX815RD.X815_RipCodifColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_RipCodifColumn) = Value
                End If
            End Set
        End Property

        Public Property X815_DesAtNew() As String
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_DesAtNewColumn), String))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX815RD.X815_DesAtNewColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_DesAtNewColumn) = Left(Value, 46)
                End If
            End Set
        End Property

        Public Property X815_CodifNew() As String
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_CodifNewColumn), String))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX815RD.X815_CodifNewColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_CodifNewColumn) = Left(Value, 6)
                End If
            End Set
        End Property

        Public Property X815_D10Agri() As Decimal
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_D10AgriColumn), Decimal))
                Catch e As InvalidCastException
                    Return CDec(0)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                ' Zero is stored as DBNull, and the getter turns DBNull back into 0. A field set
                ' to 0 and a field never set cannot be told apart.
                If Value = 0 Then
                    Me(Me.dtX815RD.X815_D10AgriColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_D10AgriColumn) = Value
                End If
            End Set
        End Property

        Public Property X815_D10Prod() As Decimal
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_D10ProdColumn), Decimal))
                Catch e As InvalidCastException
                    Return CDec(0)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX815RD.X815_D10ProdColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_D10ProdColumn) = Value
                End If
            End Set
        End Property

        Public Property X815_D10Forn() As Decimal
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_D10FornColumn), Decimal))
                Catch e As InvalidCastException
                    Return CDec(0)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX815RD.X815_D10FornColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_D10FornColumn) = Value
                End If
            End Set
        End Property

        Public Property X815_D10EnergiaRinnov() As Decimal
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_D10EnergiaRinnovColumn), Decimal))
                Catch e As InvalidCastException
                    Return CDec(0)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX815RD.X815_D10EnergiaRinnovColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_D10EnergiaRinnovColumn) = Value
                End If
            End Set
        End Property

        Public Property X815_RitAcc() As Decimal
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_RitAccColumn), Decimal))
                Catch e As InvalidCastException
                    Return CDec(0)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX815RD.X815_RitAccColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_RitAccColumn) = Value
                End If
            End Set
        End Property

        Public Property X815_D10EnoOleo() As Decimal
            Get
                Try
                    Return (CType(Me(Me.dtX815RD.X815_D10EnoOleoColumn), Decimal))
                Catch e As InvalidCastException
                    Return CDec(0)
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If Value = 0 Then
                    Me(Me.dtX815RD.X815_D10EnoOleoColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX815RD.X815_D10EnoOleoColumn) = Value
                End If
            End Set
        End Property

    End Class

    <System.Diagnostics.DebuggerStepThrough()> Partial Public Class X816ISDataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Private dcX816_DB7502024TCO As DataColumn
        Private dcX816_FLAG As DataColumn
        Private dcX816_Chiave As DataColumn
        Private dcX816_CodFis As DataColumn
        Private dcX816_SubIns As DataColumn
        Private dcX816_IniPer As DataColumn
        Private dcX816_FinPer As DataColumn
        Private dcX816_Simulazione As DataColumn
        Private dcX816_TipoDich As DataColumn
        Private dcX816_CodFiscale As DataColumn
        Private dcX816_GEIE As DataColumn

        ''' <summary>
        ''' InitClass sets the column fields as it creates the columns, so this constructor does not
        ''' need InitVars.
        ''' </summary>
        Friend Sub New()
            MyBase.New("X816IS")
            Me.InitClass()
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub

        ''' <summary>
        ''' Only the name is taken from table. No columns are created, and the column fields stay
        ''' Nothing until InitVars runs on a table that already holds the named columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub

        ''' <summary>
        ''' Columns(name) returns Nothing for a missing name. An absent or misspelt column leaves
        ''' bridator property Nothing here instead of throwing.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcX816_DB7502024TCO = Me.Columns("X816_DB7502024TCO")
            Me.dcX816_FLAG = Me.Columns("X816_FLAG")
            Me.dcX816_Chiave = Me.Columns("X816_Chiave")
            Me.dcX816_CodFis = Me.Columns("X816_CodFis")
            Me.dcX816_SubIns = Me.Columns("X816_SubIns")
            Me.dcX816_IniPer = Me.Columns("X816_IniPer")
            Me.dcX816_FinPer = Me.Columns("X816_FinPer")
            Me.dcX816_Simulazione = Me.Columns("X816_Simulazione")
            Me.dcX816_TipoDich = Me.Columns("X816_TipoDich")
            Me.dcX816_CodFiscale = Me.Columns("X816_CodFiscale")
            Me.dcX816_GEIE = Me.Columns("X816_GEIE")
        End Sub

        ''' <summary>
        ''' Every column gets the same five extended properties that the Ext accessors read. For
        ''' text columns ExtLenCampoOrg equals MaxLength. The widths here add up to
        ''' 0+1+2+11+1+8+8+1+1+16+12 = 61.
        ''' </summary>
        Private Sub InitClass()
            ' This column has width 0 and no MaxLength, and bridator description holds the section
            ' title.
            Me.dcX816_DB7502024TCO = New DataColumn("X816_DB7502024TCO", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX816_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            Me.dcX816_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            Me.dcX816_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX816_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX816_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "QUADRO IS - SEZIONE X")
            Me.Columns.Add(Me.dcX816_DB7502024TCO)
            Me.dcX816_FLAG = New DataColumn("X816_FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            ' MaxLength makes ADO.NET throw on a longer string, so values must be cut to the width
            ' before they are assigned.
            Me.dcX816_FLAG.MaxLength = 1
            Me.dcX816_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            Me.dcX816_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX816_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX816_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX816_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")
            Me.Columns.Add(Me.dcX816_FLAG)
            Me.dcX816_Chiave = New DataColumn("X816_Chiave", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX816_Chiave.MaxLength = 2
            Me.dcX816_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX816_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            Me.dcX816_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX816_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX816_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")
            Me.Columns.Add(Me.dcX816_Chiave)
            Me.dcX816_CodFis = New DataColumn("X816_CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX816_CodFis.MaxLength = 11
            Me.dcX816_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX816_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            Me.dcX816_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX816_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX816_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")
            Me.Columns.Add(Me.dcX816_CodFis)
            Me.dcX816_SubIns = New DataColumn("X816_SubIns", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX816_SubIns.MaxLength = 1
            Me.dcX816_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX816_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX816_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX816_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX816_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")
            Me.Columns.Add(Me.dcX816_SubIns)
            Me.dcX816_IniPer = New DataColumn("X816_IniPer", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.dcX816_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX816_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX816_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX816_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX816_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")
            Me.Columns.Add(Me.dcX816_IniPer)
            Me.dcX816_FinPer = New DataColumn("X816_FinPer", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.dcX816_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX816_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            Me.dcX816_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX816_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX816_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")
            Me.Columns.Add(Me.dcX816_FinPer)
            Me.dcX816_Simulazione = New DataColumn("X816_Simulazione", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            ' New rows start at False here, while the row setters store DBNull for False. Both
            ' read back as False through the typed property.
            Me.dcX816_Simulazione.DefaultValue = False
            Me.dcX816_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX816_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX816_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX816_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX816_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")
            Me.Columns.Add(Me.dcX816_Simulazione)
            Me.dcX816_TipoDich = New DataColumn("X816_TipoDich", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX816_TipoDich.MaxLength = 1
            Me.dcX816_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX816_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            Me.dcX816_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX816_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX816_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")
            Me.Columns.Add(Me.dcX816_TipoDich)
            Me.dcX816_CodFiscale = New DataColumn("X816_CodFiscale", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcX816_CodFiscale.MaxLength = 16
            Me.dcX816_CodFiscale.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            Me.dcX816_CodFiscale.ExtendedProperties.Add("ExtLenCampoOrg", 16)
            Me.dcX816_CodFiscale.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX816_CodFiscale.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX816_CodFiscale.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice fiscale")
            Me.Columns.Add(Me.dcX816_CodFiscale)
            Me.dcX816_GEIE = New DataColumn("X816_GEIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.dcX816_GEIE.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            Me.dcX816_GEIE.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            Me.dcX816_GEIE.ExtendedProperties.Add("ExtLenDec", 2)
            Me.dcX816_GEIE.ExtendedProperties.Add("ExtTipoValidita", 0)
            Me.dcX816_GEIE.ExtendedProperties.Add("ExtDescrizioneOrg", "Quota GEIE")
            Me.Columns.Add(Me.dcX816_GEIE)
        End Sub

        ''' <summary>
        ''' Returns Nothing if the table was built with New(table) and InitVars has not run yet.
        ''' </summary>
        Public ReadOnly Property X816_DB7502024TCOColumn() As DataColumn
            Get
                Return Me.dcX816_DB7502024TCO
            End Get
        End Property

        Public ReadOnly Property X816_FLAGColumn() As DataColumn
            Get
                Return Me.dcX816_FLAG
            End Get
        End Property

        Public ReadOnly Property X816_ChiaveColumn() As DataColumn
            Get
                Return Me.dcX816_Chiave
            End Get
        End Property

    End Class


End Class
