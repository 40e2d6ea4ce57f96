Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP
    Inherits DataSetBase

    Partial Public Class X809ACForDataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' Columns are added in the order of the fixed-length record, so each column's ordinal
        ''' follows this sequence. Each column stores bridator layout metadata in ExtendedProperties,
        ''' which the Ext* accessors below read back. ExtLenDec is 2 on every column, including the
        ''' text, date and flag columns.
        ''' </summary>
        Private Sub InitClass()

            ' This first column has no MaxLength and a layout length of 0. It adds no positions to
            ' the record and only carries the section description.
            dcX809_DB7502024TCO = New DataColumn("X809_DB7502024TCO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            dcX809_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            dcX809_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "QUADRO AC FORNITORI (Contabilita')")
            Me.Columns.Add(dcX809_DB7502024TCO)
            dcX809_FLAG = New DataColumn("X809_FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' For text columns MaxLength equals ExtLenCampoOrg. The row setters cut values to the
            ' same length with Left, so an over-long value is shortened instead of being rejected
            ' by the column.
            dcX809_FLAG.MaxLength = 1
            dcX809_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            dcX809_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX809_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")
            Me.Columns.Add(dcX809_FLAG)
            dcX809_Chiave = New DataColumn("X809_Chiave", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_Chiave.MaxLength = 2
            dcX809_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX809_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            dcX809_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")
            Me.Columns.Add(dcX809_Chiave)
            dcX809_CodFis = New DataColumn("X809_CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_CodFis.MaxLength = 11
            dcX809_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX809_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            dcX809_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")
            Me.Columns.Add(dcX809_CodFis)
            dcX809_SubIns = New DataColumn("X809_SubIns", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_SubIns.MaxLength = 1
            dcX809_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX809_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX809_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")
            Me.Columns.Add(dcX809_SubIns)
            ' Date columns take 8 layout positions. The birth date description gives the format as
            ' GGMMAAAA, so 5 March 1980 fills them as 05031980.
            dcX809_IniPer = New DataColumn("X809_IniPer", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            dcX809_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX809_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            dcX809_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")
            Me.Columns.Add(dcX809_IniPer)
            dcX809_FinPer = New DataColumn("X809_FinPer", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            dcX809_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX809_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            dcX809_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")
            Me.Columns.Add(dcX809_FinPer)
            ' DefaultValue False means a new row holds False, not DBNull. Once the property is set
            ' to False, the setter stores DBNull, and the getter returns False in both cases.
            dcX809_Simulazione = New DataColumn("X809_Simulazione", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            dcX809_Simulazione.DefaultValue = False
            dcX809_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            ' The flag takes a single position in the layout even though the column holds a
            ' Boolean.
            dcX809_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX809_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")
            Me.Columns.Add(dcX809_Simulazione)
            dcX809_TipoDich = New DataColumn("X809_TipoDich", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_TipoDich.MaxLength = 1
            dcX809_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX809_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX809_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")
            Me.Columns.Add(dcX809_TipoDich)
            dcX809_CodFisC = New DataColumn("X809_CodFisC", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_CodFisC.MaxLength = 16
            dcX809_CodFisC.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX809_CodFisC.ExtendedProperties.Add("ExtLenCampoOrg", 16)
            dcX809_CodFisC.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_CodFisC.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_CodFisC.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE CONDOMINIO (CHIAVE)")
            Me.Columns.Add(dcX809_CodFisC)
            dcX809_CodFisF = New DataColumn("X809_CodFisF", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_CodFisF.MaxLength = 16
            dcX809_CodFisF.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX809_CodFisF.ExtendedProperties.Add("ExtLenCampoOrg", 16)
            dcX809_CodFisF.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_CodFisF.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_CodFisF.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice fiscale")
            Me.Columns.Add(dcX809_CodFisF)
            dcX809_Cognome = New DataColumn("X809_Cognome", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_Cognome.MaxLength = 40
            dcX809_Cognome.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX809_Cognome.ExtendedProperties.Add("ExtLenCampoOrg", 40)
            dcX809_Cognome.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_Cognome.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_Cognome.ExtendedProperties.Add("ExtDescrizioneOrg", "Cognome/Denominazione")
            Me.Columns.Add(dcX809_Cognome)
            dcX809_Nome = New DataColumn("X809_Nome", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_Nome.MaxLength = 18
            dcX809_Nome.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX809_Nome.ExtendedProperties.Add("ExtLenCampoOrg", 18)
            dcX809_Nome.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_Nome.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_Nome.ExtendedProperties.Add("ExtDescrizioneOrg", "Nome")
            Me.Columns.Add(dcX809_Nome)
            dcX809_Sesso = New DataColumn("X809_Sesso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_Sesso.MaxLength = 1
            dcX809_Sesso.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX809_Sesso.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX809_Sesso.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_Sesso.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_Sesso.ExtendedProperties.Add("ExtDescrizioneOrg", "Sesso (M/F)")
            Me.Columns.Add(dcX809_Sesso)
            dcX809_DatNas = New DataColumn("X809_DatNas", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            dcX809_DatNas.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX809_DatNas.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            dcX809_DatNas.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_DatNas.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_DatNas.ExtendedProperties.Add("ExtDescrizioneOrg", "Data di nascita (GGMMAAAA)")
            Me.Columns.Add(dcX809_DatNas)
            dcX809_CodComNas = New DataColumn("X809_CodComNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_CodComNas.MaxLength = 4
            dcX809_CodComNas.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX809_CodComNas.ExtendedProperties.Add("ExtLenCampoOrg", 4)
            dcX809_CodComNas.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_CodComNas.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_CodComNas.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice ISTAT Comune (FACOLTATIVO)")
            Me.Columns.Add(dcX809_CodComNas)
            dcX809_ComNas = New DataColumn("X809_ComNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_ComNas.MaxLength = 28
            dcX809_ComNas.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX809_ComNas.ExtendedProperties.Add("ExtLenCampoOrg", 28)
            dcX809_ComNas.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_ComNas.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_ComNas.ExtendedProperties.Add("ExtDescrizioneOrg", "Comune di nascita")
            Me.Columns.Add(dcX809_ComNas)
            dcX809_ProNas = New DataColumn("X809_ProNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_ProNas.MaxLength = 2
            dcX809_ProNas.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX809_ProNas.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            dcX809_ProNas.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_ProNas.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_ProNas.ExtendedProperties.Add("ExtDescrizioneOrg", "Provincia di nascita")
            Me.Columns.Add(dcX809_ProNas)
            ' MaxLength does not apply to a Decimal column. The 12-position width therefore exists
            ' only in the metadata and nothing limits the stored value here.
            dcX809_ImpAcq = New DataColumn("X809_ImpAcq", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX809_ImpAcq.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX809_ImpAcq.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX809_ImpAcq.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_ImpAcq.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_ImpAcq.ExtendedProperties.Add("ExtDescrizioneOrg", "Importo compl. acquisti beni servizi")
            Me.Columns.Add(dcX809_ImpAcq)
            dcX809_CodEst = New DataColumn("X809_CodEst", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX809_CodEst.MaxLength = 3
            dcX809_CodEst.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX809_CodEst.ExtendedProperties.Add("ExtLenCampoOrg", 3)
            dcX809_CodEst.ExtendedProperties.Add("ExtLenDec", 2)
            dcX809_CodEst.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX809_CodEst.ExtendedProperties.Add("ExtDescrizioneOrg", "Codice stato estero")
            Me.Columns.Add(dcX809_CodEst)
        End Sub

        Public ReadOnly Property X809_DB7502024TCOColumn() As DataColumn
            Get
                Return dcX809_DB7502024TCO
            End Get
        End Property

        Public ReadOnly Property X809_FLAGColumn() As DataColumn
            Get
                Return dcX809_FLAG
            End Get
        End Property

        Public ReadOnly Property X809_ChiaveColumn() As DataColumn
            Get
                Return dcX809_Chiave
            End Get
        End Property

        Public ReadOnly Property X809_CodFisColumn() As DataColumn
            Get
                Return dcX809_CodFis
            End Get
        End Property

        Public ReadOnly Property X809_SubInsColumn() As DataColumn
            Get
                Return dcX809_SubIns
            End Get
        End Property

        Public ReadOnly Property X809_IniPerColumn() As DataColumn
            Get
                Return dcX809_IniPer
            End Get
        End Property

        Public ReadOnly Property X809_FinPerColumn() As DataColumn
            Get
                Return dcX809_FinPer
            End Get
        End Property

        Public ReadOnly Property X809_SimulazioneColumn() As DataColumn
            Get
                Return dcX809_Simulazione
            End Get
        End Property

        Public ReadOnly Property X809_TipoDichColumn() As DataColumn
            Get
                Return dcX809_TipoDich
            End Get
        End Property

        Public ReadOnly Property X809_CodFisCColumn() As DataColumn
            Get
                Return dcX809_CodFisC
            End Get
        End Property

        Public ReadOnly Property X809_CodFisFColumn() As DataColumn
            Get
                Return dcX809_CodFisF
            End Get
        End Property

        Public ReadOnly Property X809_CognomeColumn() As DataColumn
            Get
                Return dcX809_Cognome
            End Get
        End Property

        Public ReadOnly Property X809_NomeColumn() As DataColumn
            Get
                Return dcX809_Nome
            End Get
        End Property

        Public ReadOnly Property X809_SessoColumn() As DataColumn
            Get
                Return dcX809_Sesso
            End Get
        End Property

        Public ReadOnly Property X809_DatNasColumn() As DataColumn
            Get
                Return dcX809_DatNas
            End Get
        End Property

        Public ReadOnly Property X809_CodComNasColumn() As DataColumn
            Get
                Return dcX809_CodComNas
            End Get
        End Property

        Public ReadOnly Property X809_ComNasColumn() As DataColumn
            Get
                Return dcX809_ComNas
            End Get
        End Property

        Public ReadOnly Property X809_ProNasColumn() As DataColumn
            Get
                Return dcX809_ProNas
            End Get
        End Property

        Public ReadOnly Property X809_ImpAcqColumn() As DataColumn
            Get
                Return dcX809_ImpAcq
            End Get
        End Property

        Public ReadOnly Property X809_CodEstColumn() As DataColumn
            Get
                Return dcX809_CodEst
            End Get
        End Property

        ''' <summary>
        ''' This counts every item in Rows, including rows marked Deleted that have not yet been
        ''' accepted. It can be higher than the number of rows that would be exported.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside the row range throws. The cast succeeds because NewRowFromBuilder
        ''' creates every row as X809ACForRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As X809ACForRow
            Get
                Return CType(Rows(index), X809ACForRow)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' The copy's column fields must be bound again to the copy's own columns. Otherwise
            ' bridator typed accessors would not act on bridator own schema.
            Dim dt As X809ACForDataTable = CType(MyBase.Clone, X809ACForDataTable)
            dt.InitVars()
            Return dt
        End Function

        ''' <summary>
        ''' The new row is detached. It has the table's schema and defaults but is not in Rows until
        ''' AddX809ACForRow is called.
        ''' </summary>
        Public Function NewX809ACForRow() As X809ACForRow
            Return CType(NewRow, X809ACForRow)
        End Function

        Public Sub RemoveX809ACForRow(ByVal row As X809ACForRow)
            ' Rows.Remove takes the row out entirely instead of marking it Deleted, so no deletion
            ' remains to be sent back to a data source.
            Rows.Remove(row)
        End Sub

        Public Sub AddX809ACForRow(ByVal row As X809ACForRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumeration yields untyped DataRow items. Callers cast each one to X809ACForRow.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' This override, together with GetRowType, makes the table create typed rows. Both the
        ''' Item cast and the row constructor rely on it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New X809ACForRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(X809ACForRow)
        End Function

        ''' <summary>
        ''' A column with no such property returns 0 instead of throwing, because a missing key
        ''' yields Nothing and Nothing converts to 0. A Nothing column throws.
        ''' </summary>
        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoCampoOrg"), Integer)
            End Get
        End Property

        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenCampoOrg"), Integer)
            End Get
        End Property

        Public ReadOnly Property ExtLenDec(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenDec"), Integer)
            End Get
        End Property

        Public ReadOnly Property ExtTipoValidita(ByVal dc As DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoValidita"), Integer)
            End Get
        End Property

        ''' <summary>
        ''' This is the sum of ExtLenCampoOrg over all columns in order:
        ''' 0+1+2+11+1+8+8+1+1+16+16+40+18+1+8+4+28+2+12+3 = 181. Change it whenever a column length
        ''' is added or changed.
        ''' </summary>
        Public ReadOnly Property RetLenTab() As Integer
            Get
                Return 181
            End Get
        End Property

        ''' <summary>
        ''' A column without this property returns Nothing.
        ''' </summary>
        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As DataColumn) As String
            Get
                Return CType(dc.ExtendedProperties("ExtDescrizioneOrg"), String)
            End Get
        End Property

    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class X809ACForRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because rows are only built through the table's NewRowFromBuilder.
            Me.dtX809ACFor = CType(Me.Table, X809ACForDataTable)
        End Sub

        Public Property X809_DB7502024TCO() As String
            Get
                ' A DBNull value makes CStr throw InvalidCastException, which is turned into "".
                ' Any other exception, such as reading a deleted row, still propagates.
                Try
                    Return CStr(Me(dtX809ACFor.X809_DB7502024TCOColumn))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' Comparing with "" is also true for Nothing, so both empty and Nothing are stored
                ' as DBNull. This pairs with the getter, so "" and DBNull map to each other in
                ' both directions.
                If Value = "" Then
                    Me(dtX809ACFor.X809_DB7502024TCOColumn) = Convert.DBNull
                Else
                    Me(dtX809ACFor.X809_DB7502024TCOColumn) = Left(Value, 0)
                End If
            End Set
        End Property

        Public Property X809_FLAG() As String
            Get
                Try
                    Return CStr(Me(dtX809ACFor.X809_FLAGColumn))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(dtX809ACFor.X809_FLAGColumn) = Convert.DBNull
                Else
                    ' Left keeps at most the column's MaxLength characters, e.g. "AB" is stored as
                    ' "A".
                    Me(dtX809ACFor.X809_FLAGColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X809_Chiave() As String
            Get
                Try
                    Return CStr(Me(dtX809ACFor.X809_ChiaveColumn))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(dtX809ACFor.X809_ChiaveColumn) = Convert.DBNull
                Else
                    Me(dtX809ACFor.X809_ChiaveColumn) = Left(Value, 2)
                End If
            End Set
        End Property

        Public Property X809_CodFis() As String
            Get
                Try
                    Return CStr(Me(dtX809ACFor.X809_CodFisColumn))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(dtX809ACFor.X809_CodFisColumn) = Convert.DBNull
                Else
                    ' The taxpayer code is cut to 11 characters, while the building and supplier
                    ' codes below allow 16.
                    Me(dtX809ACFor.X809_CodFisColumn) = Left(Value, 11)
                End If
            End Set
        End Property

        Public Property X809_SubIns() As String
            Get
                Try
                    Return CStr(Me(dtX809ACFor.X809_SubInsColumn))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(dtX809ACFor.X809_SubInsColumn) = Convert.DBNull
                Else
                    Me(dtX809ACFor.X809_SubInsColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X809_IniPer() As Date
            Get
                Try
                    Return CDate(Me(dtX809ACFor.X809_IniPerColumn))
                Catch e As InvalidCastException
                    ' New Date(0) is the sentinel for a missing date, the lowest Date value with
                    ' zero ticks.
                    Return New Date(0)
                End Try
            End Get
            Set(ByVal Value As Date)
                ' Setting the sentinel stores DBNull, so that exact date can never be kept as a
                ' real value. It reads back as the sentinel.
                If Value = New Date(0) Then
                    Me(dtX809ACFor.X809_IniPerColumn) = Convert.DBNull
                Else
                    Me(dtX809ACFor.X809_IniPerColumn) = Value
                End If
            End Set
        End Property

        Public Property X809_FinPer() As Date
            Get
                Try
                    Return CDate(Me(dtX809ACFor.X809_FinPerColumn))
                Catch e As InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set(ByVal Value As Date)
                If Value = New Date(0) Then
                    Me(dtX809ACFor.X809_FinPerColumn) = Convert.DBNull
                Else
                    Me(dtX809ACFor.X809_FinPerColumn) = Value
                End If
            End Set
        End Property

        Public Property X809_Simulazione() As Boolean
            Get
                Try
                    Return CBool(Me(dtX809ACFor.X809_SimulazioneColumn))
                Catch e As InvalidCastException
                    Return False
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' False is stored as DBNull, so only True is ever stored as a value.
                If Value = False Then
                    Me(dtX809ACFor.X809_SimulazioneColumn) = Convert.DBNull
                Else
                    Me(dtX809ACFor.X809_SimulazioneColumn) = Value
                End If
            End Set
        End Property

        Public Property X809_TipoDich() As String
            Get
                Try
                    Return CStr(Me(dtX809ACFor.X809_TipoDichColumn))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(dtX809ACFor.X809_TipoDichColumn) = Convert.DBNull
                Else
                    Me(dtX809ACFor.X809_TipoDichColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X809_CodFisC() As String
            Get
                Try
                    Return CStr(Me(dtX809ACFor.X809_CodFisCColumn))
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(dtX809ACFor.X809_CodFisCColumn) = Convert.DBNull
                Else
                    ' The building code is cut to 16 characters, matching the column's MaxLength
                    ' and layout length.
                    Me(dtX809ACFor.X809_CodFisCColumn) = Left(Value, 16)
                End If
            End Set
        End Property

    End Class

End Class
