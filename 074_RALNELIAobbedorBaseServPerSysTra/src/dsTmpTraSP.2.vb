Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Collections
Imports System.ComponentModel


Partial Public Class dsTmpTraSP
    Inherits DataSetBase

#Region "Variables"
#End Region

#Region "Construtors"
    Partial Public Class X801AnagraDataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' These column accessors return the same DataColumn instances that the row properties use
        ''' as indexers. If one refers to a column from another table, the row indexer throws
        ''' instead of reading.
        ''' </summary>
        Public ReadOnly Property X801_DB7502024TCOColumn() As DataColumn
            Get
                Return Me.dcX801_DB7502024TCO
            End Get
        End Property

        Public ReadOnly Property X801_FLAGColumn() As DataColumn
            Get
                Return Me.dcX801_FLAG
            End Get
        End Property

        Public ReadOnly Property X801_ChiaveColumn() As DataColumn
            Get
                Return Me.dcX801_Chiave
            End Get
        End Property

        Public ReadOnly Property X801_CodFisColumn() As DataColumn
            Get
                Return Me.dcX801_CodFis
            End Get
        End Property

        Public ReadOnly Property X801_SubInsColumn() As DataColumn
            Get
                Return Me.dcX801_SubIns
            End Get
        End Property

        Public ReadOnly Property X801_IniPerColumn() As DataColumn
            Get
                Return Me.dcX801_IniPer
            End Get
        End Property

        Public ReadOnly Property X801_FinPerColumn() As DataColumn
            Get
                Return Me.dcX801_FinPer
            End Get
        End Property

        Public ReadOnly Property X801_SimulazioneColumn() As DataColumn
            Get
                Return Me.dcX801_Simulazione
            End Get
        End Property

        Public ReadOnly Property X801_TipoDichColumn() As DataColumn
            Get
                Return Me.dcX801_TipoDich
            End Get
        End Property

        Public ReadOnly Property X801_CodAnaEvolColumn() As DataColumn
            Get
                Return Me.dcX801_CodAnaEvol
            End Get
        End Property

        Public ReadOnly Property X801_Denom1Column() As DataColumn
            Get
                Return Me.dcX801_Denom1
            End Get
        End Property

        Public ReadOnly Property X801_Denom2Column() As DataColumn
            Get
                Return Me.dcX801_Denom2
            End Get
        End Property

        Public ReadOnly Property X801_Filler01Column() As DataColumn
            Get
                Return Me.dcX801_Filler01
            End Get
        End Property

        Public ReadOnly Property X801_Filler02Column() As DataColumn
            Get
                Return Me.dcX801_Filler02
            End Get
        End Property

        Public ReadOnly Property X801_Filler03Column() As DataColumn
            Get
                Return Me.dcX801_Filler03
            End Get
        End Property

        Public ReadOnly Property X801_Filler04Column() As DataColumn
            Get
                Return Me.dcX801_Filler04
            End Get
        End Property

        Public ReadOnly Property X801_ParIvaColumn() As DataColumn
            Get
                Return Me.dcX801_ParIva
            End Get
        End Property

        Public ReadOnly Property X801_EMailColumn() As DataColumn
            Get
                Return Me.dcX801_EMail
            End Get
        End Property

        Public ReadOnly Property X801_MMLegColumn() As DataColumn
            Get
                Return Me.dcX801_MMLeg
            End Get
        End Property

        Public ReadOnly Property X801_AALegColumn() As DataColumn
            Get
                Return Me.dcX801_AALeg
            End Get
        End Property

        Public ReadOnly Property X801_CodComLegColumn() As DataColumn
            Get
                Return Me.dcX801_CodComLeg
            End Get
        End Property

        Public ReadOnly Property X801_ComLegColumn() As DataColumn
            Get
                Return Me.dcX801_ComLeg
            End Get
        End Property

        Public ReadOnly Property X801_ProLegColumn() As DataColumn
            Get
                Return Me.dcX801_ProLeg
            End Get
        End Property

        Public ReadOnly Property X801_CapLegColumn() As DataColumn
            Get
                Return Me.dcX801_CapLeg
            End Get
        End Property

        Public ReadOnly Property X801_IndLegColumn() As DataColumn
            Get
                Return Me.dcX801_IndLeg
            End Get
        End Property

        Public ReadOnly Property X801_MMFisColumn() As DataColumn
            Get
                Return Me.dcX801_MMFis
            End Get
        End Property

        Public ReadOnly Property X801_AAFisColumn() As DataColumn
            Get
                Return Me.dcX801_AAFis
            End Get
        End Property

        Public ReadOnly Property X801_CodComFisColumn() As DataColumn
            Get
                Return Me.dcX801_CodComFis
            End Get
        End Property

        Public ReadOnly Property X801_ComFisColumn() As DataColumn
            Get
                Return Me.dcX801_ComFis
            End Get
        End Property

        Public ReadOnly Property X801_ProFisColumn() As DataColumn
            Get
                Return Me.dcX801_ProFis
            End Get
        End Property

        Public ReadOnly Property X801_CapFisColumn() As DataColumn
            Get
                Return Me.dcX801_CapFis
            End Get
        End Property

        Public ReadOnly Property X801_IndFisColumn() As DataColumn
            Get
                Return Me.dcX801_IndFis
            End Get
        End Property

        Public ReadOnly Property X801_CodReg_IrapColumn() As DataColumn
            Get
                Return Me.dcX801_CodReg_Irap
            End Get
        End Property

        Public ReadOnly Property X801_StatoPostColumn() As DataColumn
            Get
                Return Me.dcX801_StatoPost
            End Get
        End Property

        Public ReadOnly Property X801_StatoColumn() As DataColumn
            Get
                Return Me.dcX801_Stato
            End Get
        End Property

        Public ReadOnly Property X801_NaturaColumn() As DataColumn
            Get
                Return Me.dcX801_Natura
            End Get
        End Property

        Public ReadOnly Property X801_SituazColumn() As DataColumn
            Get
                Return Me.dcX801_Situaz
            End Get
        End Property

        Public ReadOnly Property X801_FiscFusColumn() As DataColumn
            Get
                Return Me.dcX801_FiscFus
            End Get
        End Property

        Public ReadOnly Property X801_DatEffGiuColumn() As DataColumn
            Get
                Return Me.dcX801_DatEffGiu
            End Get
        End Property

        Public ReadOnly Property X801_EveNatColumn() As DataColumn
            Get
                Return Me.dcX801_EveNat
            End Get
        End Property

        Public ReadOnly Property X801_GrandiContrColumn() As DataColumn
            Get
                Return Me.dcX801_GrandiContr
            End Get
        End Property

        Public ReadOnly Property X801_CanoneRAIColumn() As DataColumn
            Get
                Return Me.dcX801_CanoneRAI
            End Get
        End Property

        Public ReadOnly Property X801_RipCodifColumn() As DataColumn
            Get
                Return Me.dcX801_RipCodif
            End Get
        End Property

        Public ReadOnly Property X801_CodifColumn() As DataColumn
            Get
                Return Me.dcX801_Codif
            End Get
        End Property

        Public ReadOnly Property X801_DesAtColumn() As DataColumn
            Get
                Return Me.dcX801_DesAt
            End Get
        End Property

        Public ReadOnly Property X801_CodFisRColumn() As DataColumn
            Get
                Return Me.dcX801_CodFisR
            End Get
        End Property

        Public ReadOnly Property X801_CognomeRColumn() As DataColumn
            Get
                Return Me.dcX801_CognomeR
            End Get
        End Property

        Public ReadOnly Property X801_NomeRColumn() As DataColumn
            Get
                Return Me.dcX801_NomeR
            End Get
        End Property

        Public ReadOnly Property X801_SessoRColumn() As DataColumn
            Get
                Return Me.dcX801_SessoR
            End Get
        End Property

        Public ReadOnly Property X801_DatNasRColumn() As DataColumn
            Get
                Return Me.dcX801_DatNasR
            End Get
        End Property

        Public ReadOnly Property X801_CodComNasRColumn() As DataColumn
            Get
                Return Me.dcX801_CodComNasR
            End Get
        End Property

        Public ReadOnly Property X801_ComNasRColumn() As DataColumn
            Get
                Return Me.dcX801_ComNasR
            End Get
        End Property

        Public ReadOnly Property X801_ProNasRColumn() As DataColumn
            Get
                Return Me.dcX801_ProNasR
            End Get
        End Property

        Public ReadOnly Property X801_CodCarRColumn() As DataColumn
            Get
                Return Me.dcX801_CodCarR
            End Get
        End Property

        Public ReadOnly Property X801_DatCarRColumn() As DataColumn
            Get
                Return Me.dcX801_DatCarR
            End Get
        End Property

        Public ReadOnly Property X801_VarResRColumn() As DataColumn
            Get
                Return Me.dcX801_VarResR
            End Get
        End Property

        Public ReadOnly Property X801_Filler05Column() As DataColumn
            Get
                Return Me.dcX801_Filler05
            End Get
        End Property

        Public ReadOnly Property X801_Filler06Column() As DataColumn
            Get
                Return Me.dcX801_Filler06
            End Get
        End Property

        Public ReadOnly Property X801_CodFisSocDic_IRAPColumn() As DataColumn
            Get
                Return Me.dcX801_CodFisSocDic_IRAP
            End Get
        End Property

        Public ReadOnly Property X801_RipDatiIrapColumn() As DataColumn
            Get
                Return Me.dcX801_RipDatiIrap
            End Get
        End Property

        Public ReadOnly Property X801_DatIniProc_IRAPColumn() As DataColumn
            Get
                Return Me.dcX801_DatIniProc_IRAP
            End Get
        End Property

        Public ReadOnly Property X801_DatFinProc_IRAPColumn() As DataColumn
            Get
                Return Me.dcX801_DatFinProc_IRAP
            End Get
        End Property

        Public ReadOnly Property X801_NoTerm_IRAPColumn() As DataColumn
            Get
                Return Me.dcX801_NoTerm_IRAP
            End Get
        End Property

        Public ReadOnly Property X801_IntErroriContColumn() As DataColumn
            Get
                Return Me.dcX801_IntErroriCont
            End Get
        End Property

        Public ReadOnly Property X801_IntErroriContIRAPColumn() As DataColumn
            Get
                Return Me.dcX801_IntErroriContIRAP
            End Get
        End Property

        Public ReadOnly Property X801_TelefonoSColumn() As DataColumn
            Get
                Return Me.dcX801_TelefonoS
            End Get
        End Property

        Public ReadOnly Property X801_FaxColumn() As DataColumn
            Get
                Return Me.dcX801_Fax
            End Get
        End Property

        Public ReadOnly Property X801_TelefonoRColumn() As DataColumn
            Get
                Return Me.dcX801_TelefonoR
            End Get
        End Property


        ''' <summary>
        ''' This is the plain row count. Rows still in the table but marked Deleted are included.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast only succeeds because NewRowFromBuilder creates every row as X801AnagraRow. A
        ''' row of another type at this index would throw InvalidCastException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As X801AnagraRow
            Get
                Return CType(Me.Rows(index), X801AnagraRow)
            End Get
        End Property

        ''' <summary>
        ''' MyBase.Clone copies only the schema, not the rows. InitVars is then run on the copy
        ''' itself, so bridator own setup is not left pointing at the source table.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            ' The cast to the typed table works because DataTable.Clone creates an instance of the
            ' runtime type, which is this class.
            Dim cln As X801AnagraDataTable = CType(MyBase.Clone(), X801AnagraDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' NewRow returns a detached row. It is not in Rows until AddX801AnagraRow is called with
        ''' it.
        ''' </summary>
        Public Function NewX801AnagraRow() As X801AnagraRow
            Return CType(Me.NewRow(), X801AnagraRow)
        End Function

        ''' <summary>
        ''' Rows.Remove detaches the row rather than marking it Deleted. It therefore leaves no
        ''' pending deletion for an adapter update.
        ''' </summary>
        Public Sub RemoveX801AnagraRow(ByVal row As X801AnagraRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Rows.Add applies the table constraints and raises the usual DataTable events. It throws
        ''' if the row already belongs to a table.
        ''' </summary>
        Public Sub AddX801AnagraRow(ByVal row As X801AnagraRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The enumerator yields each row typed as Object. Callers must cast to X801AnagraRow,
        ''' which always succeeds for rows created through this table.
        ''' </summary>
        Public Overloads Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' ADO.NET calls this override for every NewRow. This is why every row of the table is an
        ''' X801AnagraRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New X801AnagraRow(builder)
        End Function

        ''' <summary>
        ''' GetRowType must name the same type that NewRowFromBuilder builds, so that ADO.NET
        ''' creates rows of that type.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(X801AnagraRow)
        End Function

#Region "Tabella: X801_ANAGRA "
        '*** Metodi Custom Utente (inizio) ***

        '*** Metodi Custom Utente (fine)   ***
#End Region
#Region "Colonna: X801_DB7502024TCO "
#End Region
#Region "Colonna: X801_FLAG "
#End Region
#Region "Colonna: X801_Chiave "
#End Region
#Region "Colonna: X801_CodFis "
#End Region
#Region "Colonna: X801_SubIns "
#End Region
#Region "Colonna: X801_IniPer "
#End Region
#Region "Colonna: X801_FinPer "
#End Region
#Region "Colonna: X801_Simulazione "
#End Region
#Region "Colonna: X801_TipoDich "
#End Region
#Region "Colonna: X801_CodAnaEvol "
#End Region
#Region "Colonna: X801_Denom1 "
#End Region
#Region "Colonna: X801_Denom2 "
#End Region
#Region "Colonna: X801_Filler01 "
#End Region
#Region "Colonna: X801_Filler02 "
#End Region
#Region "Colonna: X801_Filler03 "
#End Region
#Region "Colonna: X801_Filler04 "
#End Region
#Region "Colonna: X801_ParIva "
#End Region
#Region "Colonna: X801_EMail "
#End Region
#Region "Colonna: X801_MMLeg "
#End Region
#Region "Colonna: X801_AALeg "
#End Region
#Region "Colonna: X801_CodComLeg "
#End Region

#Region "Colonna: X801_ComLeg "

        'Proprieta' non usata, definita solo in caso di export anagrafe file sequenziale con pathname lungo
        'Lunghezza campo su DB:40

#End Region
#Region "Colonna: X801_ProLeg "

        'Proprieta' non usata, definita solo in caso di export anagrafe file sequenziale con pathname lungo
        'Lunghezza campo su DB:2

#End Region
#Region "Colonna: X801_CapLeg "
        'Proprieta' non usata, definita solo in caso di export anagrafe file sequenziale con pathname lungo
        'Lunghezza campo su DB:5
#End Region
#Region "Colonna: X801_IndLeg "
        'Proprieta' non usata, definita solo in caso di export anagrafe file sequenziale con pathname lungo
        'Lunghezza campo su DB:40
#End Region
#Region "Colonna: X801_MMFis "

#End Region
#Region "Colonna: X801_AAFis "

#End Region
#Region "Colonna: X801_CodComFis "

#End Region
#Region "Colonna: X801_ComFis "
        'Proprieta' non usata, definita solo in caso di export anagrafe file sequenziale con pathname lungo
        'Lunghezza campo su DB:40
#End Region
#Region "Colonna: X801_ProFis "

#End Region
#Region "Colonna: X801_CapFis "

#End Region
#Region "Colonna: X801_IndFis "
#End Region
#Region "Colonna: X801_CodReg_Irap "
#End Region
#Region "Colonna: X801_StatoPost "
#End Region
#Region "Colonna: X801_Stato "
#End Region
#Region "Colonna: X801_Natura "
#End Region
#Region "Colonna: X801_Situaz "
#End Region
#Region "Colonna: X801_FiscFus "

#End Region
#Region "Colonna: X801_DatEffGiu "
#End Region
#Region "Colonna: X801_EveNat "
#End Region
#Region "Colonna: X801_GrandiContr "
#End Region
#Region "Colonna: X801_CanoneRAI "
#End Region
#Region "Colonna: X801_RipCodif "
#End Region
#Region "Colonna: X801_Codif "
#End Region
#Region "Colonna: X801_DesAt "
#End Region
#Region "Colonna: X801_CodFisR "
#End Region
#Region "Colonna: X801_CognomeR "
#End Region
#Region "Colonna: X801_NomeR "
#End Region
#Region "Colonna: X801_SessoR "
#End Region
#Region "Colonna: X801_DatNasR "
#End Region
#Region "Colonna: X801_CodComNasR "
#End Region
#Region "Colonna: X801_ComNasR "
        'Proprieta' non usata, definita solo in caso di export anagrafe file sequenziale con pathname lungo
        'Lunghezza campo su DB:40
#End Region
#Region "Colonna: X801_ProNasR "
#End Region
#Region "Colonna: X801_CodCarR "
#End Region
#Region "Colonna: X801_DatCarR "
#End Region
#Region "Colonna: X801_VarResR "
#End Region
#Region "Colonna: X801_Filler05 "
#End Region
#Region "Colonna: X801_Filler06 "
#End Region
#Region "Colonna: X801_CodFisSocDic_IRAP "
#End Region
#Region "Colonna: X801_RipDatiIrap "
#End Region
#Region "Colonna: X801_DatIniProc_IRAP "
#End Region
#Region "Colonna: X801_DatFinProc_IRAP "
#End Region
#Region "Colonna: X801_NoTerm_IRAP "
#End Region
#Region "Colonna: X801_IntErroriCont "
#End Region
#Region "Colonna: X801_IntErroriContIRAP "
#End Region
#Region "Colonna: X801_TelefonoS "
#End Region
#Region "Colonna: X801_Fax "
#End Region
#Region "Colonna: X801_TelefonoR "
#End Region
#Region "Tabella. X401_Anagra:"
        ''' <summary>
        ''' The extended property is read by key. A column without this key yields Nothing, which
        ''' CType turns into 0. A value that cannot be converted to Integer throws.
        ''' </summary>
        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoCampoOrg"), Integer)
            End Get
        End Property

        ''' <summary>
        ''' A missing key gives 0 here. Code that uses this value as a width then sees a zero-length
        ''' field rather than an error.
        ''' </summary>
        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenCampoOrg"), Integer)
            End Get
        End Property

        ''' <summary>
        ''' This follows the same rule as the other extended properties: an absent key reads as 0,
        ''' not as an error.
        ''' </summary>
        Public ReadOnly Property ExtLenDec(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenDec"), Integer)
            End Get
        End Property

        ''' <summary>
        ''' This is the same lookup as ExtTipoCampoOrg. Absence and an explicit 0 cannot be told
        ''' apart.
        ''' </summary>
        Public ReadOnly Property ExtTipoValidita(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoValidita"), Integer)
            End Get
        End Property

        ''' <summary>
        ''' The length is a fixed constant and is not computed from the columns. Changing a field
        ''' width in the setters below does not change it.
        ''' </summary>
        Public ReadOnly Property RetLenTab() As Integer
            Get
                Return 684
            End Get
        End Property
        ''' <summary>
        ''' Unlike the Integer getters, a missing key returns Nothing here, not an empty string.
        ''' </summary>
        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As DataColumn) As String
            Get
                Return CType(dc.ExtendedProperties("ExtDescrizioneOrg"), String)
            End Get
        End Property
#End Region
#Region "Tabella. X802_ResFis:"
#End Region
    End Class
#End Region

#Region "RowClass"
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class X801AnagraRow
        Inherits DataRow

        ''' <summary>
        ''' Only code in this assembly can construct a row. Rows are meant to come from the table
        ''' through NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The builder has already bound the row to bridator table, so Me.Table is set here. The
            ' cast holds because only X801AnagraDataTable creates this row type.
            dtX801Anagra = CType(Me.Table, X801AnagraDataTable)
        End Sub

#Region "Tabella. X801_ANAGRA: Extended properties"
#End Region
#Region "Colonna. 1 - X801_DB7502024TCO : Causale contabile"
        Public Property X801_DB7502024TCO() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_DB7502024TCOColumn), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_DB7502024TCOColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DB7502024TCOColumn) = Left(Value, 0)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 223 - X801_FLAG : Deve essere non blank e diverso blank per creare record in file di output"
        ''' <summary>
        ''' This flag must be non-blank for the record to be written to the output file. Assigning
        ''' "" stores DBNull, so such a row produces no record.
        ''' </summary>
        Public Property X801_FLAG() As String
            Get
                Try
                    ' A DBNull value cannot be cast to String and throws InvalidCastException. The
                    ' catch turns a null column into "". Other errors, such as reading a deleted
                    ' row, are not caught.
                    Return CType(Me(Me.dtX801Anagra.X801_FLAGColumn), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' In Visual Basic, Nothing compares equal to "". A Nothing value is therefore also
                ' stored as DBNull, and reads back as "".
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_FLAGColumn) = System.Convert.DBNull
                Else
                    ' Left keeps at most one character and does not pad. For example, "SI" is
                    ' stored as "S". A string of spaces is not "" and is stored as a space.
                    Me(Me.dtX801Anagra.X801_FLAGColumn) = Left(Value, 1)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 2 - X801_Chiave : Chiave del record"
        Public Property X801_Chiave() As String
            Get
                Try
                    ' As with the other string properties, null reads as "". An empty string
                    ' cannot be stored: it always becomes DBNull.
                    Return CType(Me(Me.dtX801Anagra.X801_ChiaveColumn), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_ChiaveColumn) = System.Convert.DBNull
                Else
                    ' The key is cut to 2 characters, so "ABC" is stored as "AB". Two keys that
                    ' differ only after the second character end up equal.
                    Me(Me.dtX801Anagra.X801_ChiaveColumn) = Left(Value, 2)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 3 - X801_CodFis : Codice Fiscale"
        Public Property X801_CodFis() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_CodFisColumn), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_CodFisColumn) = System.Convert.DBNull
                Else
                    ' The code is cut to 11 characters. For example, a 16-character value keeps
                    ' only bridator first 11, with no error raised.
                    Me(Me.dtX801Anagra.X801_CodFisColumn) = Left(Value, 11)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 13 - X801_SubIns : Sottoinserimento"
        Public Property X801_SubIns() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_SubInsColumn), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_SubInsColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_SubInsColumn) = Left(Value, 1)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 14 - X801_IniPer : Inizio periodo d'imposta"
        Public Property X801_IniPer() As DateTime
            Get
                Try
                    ' A null date fails the cast and reads back as New DateTime, which is
                    ' DateTime.MinValue.
                    Return CType(Me(Me.dtX801Anagra.X801_IniPerColumn), System.DateTime)
                Catch e As System.InvalidCastException
                    Return New DateTime
                End Try
            End Get
            Set(ByVal Value As DateTime)
                ' DateTime.MinValue is the marker for "no date". Setting it stores DBNull, so
                ' MinValue itself can never be kept as a real value.
                If Value = New DateTime Then
                    Me(Me.dtX801Anagra.X801_IniPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_IniPerColumn) = Value
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 15 - X801_FinPer : Fine periodo d'imposta"
        Public Property X801_FinPer() As DateTime
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_FinPerColumn), System.DateTime)
                Catch e As System.InvalidCastException
                    Return New DateTime
                End Try
            End Get
            Set(ByVal Value As DateTime)
                ' This uses the same rule as the period start: MinValue clears the column. A
                ' period end left unset reads as MinValue, never as Nothing.
                If Value = New DateTime Then
                    Me(Me.dtX801Anagra.X801_FinPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_FinPerColumn) = Value
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 17 - X801_Simulazione : Simulazione"
        Public Property X801_Simulazione() As Boolean
            Get
                Try
                    ' A null column reads as False. A stored False and a missing value look the
                    ' same to callers.
                    Return CType(Me(Me.dtX801Anagra.X801_SimulazioneColumn), System.Boolean)
                Catch e As System.InvalidCastException
                    Return False
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' Only True is ever stored. Setting False writes DBNull, so reads stay consistent
                ' with the getter's False-on-null rule.
                If Not Value Then
                    Me(Me.dtX801Anagra.X801_SimulazioneColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_SimulazioneColumn) = Value
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 198 - X801_TipoDich : Tipo dichiarazione"
        Public Property X801_TipoDich() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_TipoDichColumn), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_TipoDichColumn) = System.Convert.DBNull
                Else
                    ' The declaration type keeps one character. For example, "AB" is stored as
                    ' "A".
                    Me(Me.dtX801Anagra.X801_TipoDichColumn) = Left(Value, 1)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 40 - X801_CodAnaEvol : Codice anagrafe tributaria evoluto"
        Public Property X801_CodAnaEvol() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_CodAnaEvolColumn), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_CodAnaEvolColumn) = System.Convert.DBNull
                Else
                    ' The code is limited to 12 characters. Longer input is cut silently, not
                    ' rejected.
                    Me(Me.dtX801Anagra.X801_CodAnaEvolColumn) = Left(Value, 12)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 17 - X801_Denom1 : Denominazione"
        Public Property X801_Denom1() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_Denom1Column), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_Denom1Column) = System.Convert.DBNull
                Else
                    ' This name part is cut at 60 characters. A 75-character name keeps the first
                    ' 60 and loses the last 15.
                    Me(Me.dtX801Anagra.X801_Denom1Column) = Left(Value, 60)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 18 - X801_Denom2 : Denominazione"
        Public Property X801_Denom2() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_Denom2Column), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_Denom2Column) = System.Convert.DBNull
                Else
                    ' This uses the same 60-character limit as Denom1. The two parts are cut
                    ' independently, so no text carries over from one to the other.
                    Me(Me.dtX801Anagra.X801_Denom2Column) = Left(Value, 60)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 19 - X801_Filler01 : Filler"
        Public Property X801_Filler01() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_Filler01Column), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_Filler01Column) = System.Convert.DBNull
                Else
                    ' This filler is cut to 4 characters. Shorter values are stored without
                    ' padding, so full width has to be produced when the record is written.
                    Me(Me.dtX801Anagra.X801_Filler01Column) = Left(Value, 4)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 20 - X801_Filler02 : Filler"
        Public Property X801_Filler02() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_Filler02Column), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_Filler02Column) = System.Convert.DBNull
                Else
                    ' This filler is 10 characters wide. For example, "ABCDEFGHIJKL" is stored as
                    ' "ABCDEFGHIJ".
                    Me(Me.dtX801Anagra.X801_Filler02Column) = Left(Value, 10)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 21 - X801_Filler03 : Filler"
        Public Property X801_Filler03() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_Filler03Column), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_Filler03Column) = System.Convert.DBNull
                Else
                    ' This has the same 4-character limit as Filler01.
                    Me(Me.dtX801Anagra.X801_Filler03Column) = Left(Value, 4)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 22 - X801_Filler04 : Filler"
        Public Property X801_Filler04() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_Filler04Column), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_Filler04Column) = System.Convert.DBNull
                Else
                    ' This has the same 10-character limit as Filler02.
                    Me(Me.dtX801Anagra.X801_Filler04Column) = Left(Value, 10)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 23 - X801_ParIva : Partita I.V.A."
        Public Property X801_ParIva() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_ParIvaColumn), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_ParIvaColumn) = System.Convert.DBNull
                Else
                    ' The VAT number keeps 11 characters. Longer input is cut silently, with no
                    ' validation of content.
                    Me(Me.dtX801Anagra.X801_ParIvaColumn) = Left(Value, 11)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 127   - X801_EMail : E-Mail"
        Public Property X801_EMail() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_EMailColumn), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_EMailColumn) = System.Convert.DBNull
                Else
                    ' The address is cut to 50 characters. A longer e-mail loses bridator tail, which
                    ' may include part of the domain.
                    Me(Me.dtX801Anagra.X801_EMailColumn) = Left(Value, 50)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 177 - X801_MMLeg : Domicilio Fiscale del Contribuente (Mese)"
        Public Property X801_MMLeg() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_MMLegColumn), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_MMLegColumn) = System.Convert.DBNull
                Else
                    ' The month keeps two characters. "1" is stored as "1" without a leading zero,
                    ' because Left does not pad.
                    Me(Me.dtX801Anagra.X801_MMLegColumn) = Left(Value, 2)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 179 - X801_AALeg : Domicilio Fiscale del Contribuente (Anno)"
        Public Property X801_AALeg() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_AALegColumn), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_AALegColumn) = System.Convert.DBNull
                Else
                    ' The year keeps four characters. For example, "abcdefgh" is stored as "abcd".
                    ' Shorter input is stored unchanged.
                    Me(Me.dtX801Anagra.X801_AALegColumn) = Left(Value, 4)
                End If
            End Set
        End Property
#End Region
#Region "Colonna. 183 - X801_CodComLeg : Codice comune sede legale"
        Public Property X801_CodComLeg() As String
            Get
                Try
                    Return CType(Me(Me.dtX801Anagra.X801_CodComLegColumn), System.String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX801Anagra.X801_CodComLegColumn) = System.Convert.DBNull
                Else
                    ' The municipality code keeps four characters. Any fifth or later character is
                    ' dropped.
                    Me(Me.dtX801Anagra.X801_CodComLegColumn) = Left(Value, 4)
                End If
            End Set
        End Property
#End Region

    End Class
#End Region

End Class
