Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP
    Inherits DataSetBase

    Partial Public Class X814ACCDataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        '' definizione parametri colonne


        ''' <summary>
        ''' Columns are added in this order, which fixes their ordinals in the table. The private
        ''' fields stay Nothing until this runs, and every Column property and row accessor reads
        ''' them.
        ''' </summary>
        Private Sub InitClass()
            ' definizione colonne
            ' colonna X814_DB7502024TCO
            dcX814_DB7502024TCO = New DataColumn("X814_DB7502024TCO", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' This column has no MaxLength and an ExtLenCampoOrg of 0, so it adds nothing to the
            ' RetLenTab total.
            dcX814_DB7502024TCO.ExtendedProperties.Add("ExtTipoCampoOrg", 0)
            dcX814_DB7502024TCO.ExtendedProperties.Add("ExtLenCampoOrg", 0)
            dcX814_DB7502024TCO.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_DB7502024TCO.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_DB7502024TCO.ExtendedProperties.Add("ExtDescrizioneOrg", "ACC. VERSATI/CRED. UTILIZZATI NEL 2023")
            Me.Columns.Add(dcX814_DB7502024TCO)
            ' colonna X814_FLAG
            dcX814_FLAG = New DataColumn("X814_FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' For each string column, MaxLength, ExtLenCampoOrg and the length passed to Left in
            ' the row setter are the same figure, so change them together.
            dcX814_FLAG.MaxLength = 1
            dcX814_FLAG.ExtendedProperties.Add("ExtTipoCampoOrg", 1)
            dcX814_FLAG.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX814_FLAG.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_FLAG.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_FLAG.ExtendedProperties.Add("ExtDescrizioneOrg", "Identificatore Record")
            Me.Columns.Add(dcX814_FLAG)
            ' colonna X814_Chiave
            dcX814_Chiave = New DataColumn("X814_Chiave", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX814_Chiave.MaxLength = 2
            dcX814_Chiave.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX814_Chiave.ExtendedProperties.Add("ExtLenCampoOrg", 2)
            dcX814_Chiave.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_Chiave.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_Chiave.ExtendedProperties.Add("ExtDescrizioneOrg", "KEY")
            Me.Columns.Add(dcX814_Chiave)
            ' colonna X814_CodFis
            dcX814_CodFis = New DataColumn("X814_CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX814_CodFis.MaxLength = 11
            dcX814_CodFis.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX814_CodFis.ExtendedProperties.Add("ExtLenCampoOrg", 11)
            dcX814_CodFis.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_CodFis.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_CodFis.ExtendedProperties.Add("ExtDescrizioneOrg", "CODICE FISCALE (CHIAVE)")
            Me.Columns.Add(dcX814_CodFis)
            ' colonna X814_SubIns
            dcX814_SubIns = New DataColumn("X814_SubIns", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX814_SubIns.MaxLength = 1
            dcX814_SubIns.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX814_SubIns.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX814_SubIns.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_SubIns.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_SubIns.ExtendedProperties.Add("ExtDescrizioneOrg", "SUBCODICE INSERIMENTO (CHIAVE)")
            Me.Columns.Add(dcX814_SubIns)
            ' colonna X814_IniPer
            dcX814_IniPer = New DataColumn("X814_IniPer", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            dcX814_IniPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_IniPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            dcX814_IniPer.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_IniPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_IniPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA INIZIO ESERCIZIO (CHIAVE)")
            Me.Columns.Add(dcX814_IniPer)
            ' colonna X814_FinPer
            dcX814_FinPer = New DataColumn("X814_FinPer", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            dcX814_FinPer.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_FinPer.ExtendedProperties.Add("ExtLenCampoOrg", 8)
            dcX814_FinPer.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_FinPer.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_FinPer.ExtendedProperties.Add("ExtDescrizioneOrg", "DATA FINE ESERCIZIO (CHIAVE)")
            Me.Columns.Add(dcX814_FinPer)
            ' colonna X814_Simulazione
            dcX814_Simulazione = New DataColumn("X814_Simulazione", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            ' A new row starts with this False. The row setter writes DBNull for False instead, so
            ' both forms can occur in this column.
            dcX814_Simulazione.DefaultValue = False
            dcX814_Simulazione.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX814_Simulazione.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX814_Simulazione.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_Simulazione.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_Simulazione.ExtendedProperties.Add("ExtDescrizioneOrg", "BARRARE CON X SE SIMULAZIONE (CHIAVE)")
            Me.Columns.Add(dcX814_Simulazione)
            ' colonna X814_TipoDich
            dcX814_TipoDich = New DataColumn("X814_TipoDich", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX814_TipoDich.MaxLength = 1
            dcX814_TipoDich.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_TipoDich.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX814_TipoDich.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_TipoDich.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_TipoDich.ExtendedProperties.Add("ExtDescrizioneOrg", "TIPO DICHIARAZIONE (CHIAVE)")
            Me.Columns.Add(dcX814_TipoDich)
            ' colonna X814_TraAcc
            dcX814_TraAcc = New DataColumn("X814_TraAcc", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            dcX814_TraAcc.DefaultValue = False
            dcX814_TraAcc.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX814_TraAcc.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX814_TraAcc.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_TraAcc.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_TraAcc.ExtendedProperties.Add("ExtDescrizioneOrg", "Barrare con X per non trasferire gli")
            Me.Columns.Add(dcX814_TraAcc)
            ' colonna X814_TraCre
            dcX814_TraCre = New DataColumn("X814_TraCre", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            dcX814_TraCre.DefaultValue = False
            dcX814_TraCre.ExtendedProperties.Add("ExtTipoCampoOrg", 4)
            dcX814_TraCre.ExtendedProperties.Add("ExtLenCampoOrg", 1)
            dcX814_TraCre.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_TraCre.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_TraCre.ExtendedProperties.Add("ExtDescrizioneOrg", "Barrare con X per non trasferire i")
            Me.Columns.Add(dcX814_TraCre)
            ' colonna X814_IQ_ImpVer_1
            dcX814_IQ_ImpVer_1 = New DataColumn("X814_IQ_ImpVer_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX814_IQ_ImpVer_1.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_IQ_ImpVer_1.ExtendedProperties.Add("ExtLenCampoOrg", 15)
            dcX814_IQ_ImpVer_1.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_IQ_ImpVer_1.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_IQ_ImpVer_1.ExtendedProperties.Add("ExtDescrizioneOrg", "I Acconto dovuto")
            Me.Columns.Add(dcX814_IQ_ImpVer_1)
            ' colonna X814_IQ_ImpVer_2
            dcX814_IQ_ImpVer_2 = New DataColumn("X814_IQ_ImpVer_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX814_IQ_ImpVer_2.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_IQ_ImpVer_2.ExtendedProperties.Add("ExtLenCampoOrg", 15)
            dcX814_IQ_ImpVer_2.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_IQ_ImpVer_2.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_IQ_ImpVer_2.ExtendedProperties.Add("ExtDescrizioneOrg", "II Acconto dovuto")
            Me.Columns.Add(dcX814_IQ_ImpVer_2)
            ' colonna X814_IR24
            dcX814_IR24 = New DataColumn("X814_IR24", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX814_IR24.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_IR24.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            dcX814_IR24.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_IR24.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_IR24.ExtendedProperties.Add("ExtDescrizioneOrg", "Credito utilizzato nel mod. F24")
            Me.Columns.Add(dcX814_IR24)
            ' colonna X814_IQ_RidAcc_1
            dcX814_IQ_RidAcc_1 = New DataColumn("X814_IQ_RidAcc_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX814_IQ_RidAcc_1.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_IQ_RidAcc_1.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            dcX814_IQ_RidAcc_1.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_IQ_RidAcc_1.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_IQ_RidAcc_1.ExtendedProperties.Add("ExtDescrizioneOrg", "Valore della produzione rideterminato")
            Me.Columns.Add(dcX814_IQ_RidAcc_1)
            ' colonna X814_IQ_RidAcc_2
            dcX814_IQ_RidAcc_2 = New DataColumn("X814_IQ_RidAcc_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX814_IQ_RidAcc_2.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_IQ_RidAcc_2.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            dcX814_IQ_RidAcc_2.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_IQ_RidAcc_2.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_IQ_RidAcc_2.ExtendedProperties.Add("ExtDescrizioneOrg", "Imposta rideterminata")
            Me.Columns.Add(dcX814_IQ_RidAcc_2)
            ' colonna X814_IQ_RidAcc_3
            dcX814_IQ_RidAcc_3 = New DataColumn("X814_IQ_RidAcc_3", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX814_IQ_RidAcc_3.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_IQ_RidAcc_3.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            dcX814_IQ_RidAcc_3.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_IQ_RidAcc_3.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_IQ_RidAcc_3.ExtendedProperties.Add("ExtDescrizioneOrg", "Acconto rideterminato")
            Me.Columns.Add(dcX814_IQ_RidAcc_3)
            ' colonna X814_Q49IAccdovuto
            dcX814_Q49IAccdovuto = New DataColumn("X814_Q49IAccdovuto", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX814_Q49IAccdovuto.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_Q49IAccdovuto.ExtendedProperties.Add("ExtLenCampoOrg", 15)
            dcX814_Q49IAccdovuto.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_Q49IAccdovuto.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_Q49IAccdovuto.ExtendedProperties.Add("ExtDescrizioneOrg", "I acconto dovuto")
            Me.Columns.Add(dcX814_Q49IAccdovuto)
            ' colonna X814_Q49IIAccdovuto
            dcX814_Q49IIAccdovuto = New DataColumn("X814_Q49IIAccdovuto", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX814_Q49IIAccdovuto.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_Q49IIAccdovuto.ExtendedProperties.Add("ExtLenCampoOrg", 15)
            dcX814_Q49IIAccdovuto.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_Q49IIAccdovuto.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_Q49IIAccdovuto.ExtendedProperties.Add("ExtDescrizioneOrg", "II acconto dovuto")
            Me.Columns.Add(dcX814_Q49IIAccdovuto)
            ' colonna X814_Q49EccF24
            dcX814_Q49EccF24 = New DataColumn("X814_Q49EccF24", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX814_Q49EccF24.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_Q49EccF24.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            dcX814_Q49EccF24.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_Q49EccF24.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_Q49EccF24.ExtendedProperties.Add("ExtDescrizioneOrg", "Credito utilizzato nel mod. F24")
            Me.Columns.Add(dcX814_Q49EccF24)
            ' colonna X814_T103c1
            dcX814_T103c1 = New DataColumn("X814_T103c1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX814_T103c1.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_T103c1.ExtendedProperties.Add("ExtLenCampoOrg", 12)
            dcX814_T103c1.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_T103c1.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_T103c1.ExtendedProperties.Add("ExtDescrizioneOrg", "Credito imposte sost. plusvalenze")
            Me.Columns.Add(dcX814_T103c1)
            ' colonna X814_X51DiCui
            dcX814_X51DiCui = New DataColumn("X814_X51DiCui", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            dcX814_X51DiCui.ExtendedProperties.Add("ExtTipoCampoOrg", 2)
            dcX814_X51DiCui.ExtendedProperties.Add("ExtLenCampoOrg", 10)
            dcX814_X51DiCui.ExtendedProperties.Add("ExtLenDec", 2)
            dcX814_X51DiCui.ExtendedProperties.Add("ExtTipoValidita", 0)
            dcX814_X51DiCui.ExtendedProperties.Add("ExtDescrizioneOrg", "Credito IRPEF da ritenute subite")
            Me.Columns.Add(dcX814_X51DiCui)

        End Sub

#Region " Proprietà colonne "

        Public ReadOnly Property X814_DB7502024TCOColumn() As DataColumn
            Get
                Return dcX814_DB7502024TCO
            End Get
        End Property

        Public ReadOnly Property X814_FLAGColumn() As DataColumn
            Get
                Return dcX814_FLAG
            End Get
        End Property

        Public ReadOnly Property X814_ChiaveColumn() As DataColumn
            Get
                Return dcX814_Chiave
            End Get
        End Property

        Public ReadOnly Property X814_CodFisColumn() As DataColumn
            Get
                Return dcX814_CodFis
            End Get
        End Property

        Public ReadOnly Property X814_SubInsColumn() As DataColumn
            Get
                Return dcX814_SubIns
            End Get
        End Property

        Public ReadOnly Property X814_IniPerColumn() As DataColumn
            Get
                Return dcX814_IniPer
            End Get
        End Property

        Public ReadOnly Property X814_FinPerColumn() As DataColumn
            Get
                Return dcX814_FinPer
            End Get
        End Property

        Public ReadOnly Property X814_SimulazioneColumn() As DataColumn
            Get
                Return dcX814_Simulazione
            End Get
        End Property

        Public ReadOnly Property X814_TipoDichColumn() As DataColumn
            Get
                Return dcX814_TipoDich
            End Get
        End Property

        Public ReadOnly Property X814_TraAccColumn() As DataColumn
            Get
                Return dcX814_TraAcc
            End Get
        End Property

        Public ReadOnly Property X814_TraCreColumn() As DataColumn
            Get
                Return dcX814_TraCre
            End Get
        End Property

        Public ReadOnly Property X814_IQ_ImpVer_1Column() As DataColumn
            Get
                Return dcX814_IQ_ImpVer_1
            End Get
        End Property

        Public ReadOnly Property X814_IQ_ImpVer_2Column() As DataColumn
            Get
                Return dcX814_IQ_ImpVer_2
            End Get
        End Property

        Public ReadOnly Property X814_IR24Column() As DataColumn
            Get
                Return dcX814_IR24
            End Get
        End Property

        Public ReadOnly Property X814_IQ_RidAcc_1Column() As DataColumn
            Get
                Return dcX814_IQ_RidAcc_1
            End Get
        End Property

        Public ReadOnly Property X814_IQ_RidAcc_2Column() As DataColumn
            Get
                Return dcX814_IQ_RidAcc_2
            End Get
        End Property

        Public ReadOnly Property X814_IQ_RidAcc_3Column() As DataColumn
            Get
                Return dcX814_IQ_RidAcc_3
            End Get
        End Property

        Public ReadOnly Property X814_Q49IAccdovutoColumn() As DataColumn
            Get
                Return dcX814_Q49IAccdovuto
            End Get
        End Property

        Public ReadOnly Property X814_Q49IIAccdovutoColumn() As DataColumn
            Get
                Return dcX814_Q49IIAccdovuto
            End Get
        End Property

        Public ReadOnly Property X814_Q49EccF24Column() As DataColumn
            Get
                Return dcX814_Q49EccF24
            End Get
        End Property

        Public ReadOnly Property X814_T103c1Column() As DataColumn
            Get
                Return dcX814_T103c1
            End Get
        End Property

        Public ReadOnly Property X814_X51DiCuiColumn() As DataColumn
            Get
                Return dcX814_X51DiCui
            End Get
        End Property
#End Region

        ''' <summary>
        ''' Counts every row in the collection, including rows marked Deleted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As X814ACCRow
            Get
                ' The index is a row position, not a key. An index outside 0 to Count - 1 throws
                ' from the row collection.
                Return CType(Me.Rows(index), X814ACCRow)
            End Get
        End Property


        Public Overrides Function Clone() As DataTable
            ' DataTable.Clone copies the schema into a new instance but does not set this class's
            ' private column fields. InitVars is called on the clone before it is returned,
            ' because the Column properties and the rows read those fields.
            Dim cln As X814ACCDataTable = CType(MyBase.Clone(), X814ACCDataTable)
            cln.InitVars()
            Return cln
        End Function

        Public Function NewX814ACCRow() As X814ACCRow
            Return CType(Me.NewRow(), X814ACCRow)
        End Function

        Public Sub RemoveX814ACCRow(ByVal row As X814ACCRow)
            ' Rows.Remove takes the row out at once instead of marking it Deleted, so no record of
            ' the removal is kept for a later update.
            Me.Rows.Remove(row)
        End Sub

        Public Sub AddX814ACCRow(ByVal row As X814ACCRow)
            ' The row must come from NewX814ACCRow on this same table. A row that already belongs
            ' to a table makes the row collection throw.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Rows come back typed as Object. A For Each loop declared as X814ACCRow works because
            ' every row is built by NewRowFromBuilder. Rows marked Deleted are included, and their
            ' typed getters throw.
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Every row this table creates, NewRow included, is built here. This keeps the casts to
        ''' X814ACCRow in Item and NewX814ACCRow valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New X814ACCRow(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row class to use when it builds typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(X814ACCRow)
        End Function

        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                ' ExtendedProperties returns Nothing for a missing key, and CInt(Nothing) is 0. A
                ' column without the entry therefore reads as 0, the same as an explicit 0.
                Return CInt(dc.ExtendedProperties("ExtTipoCampoOrg"))
            End Get
        End Property

        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                Return CInt(dc.ExtendedProperties("ExtLenCampoOrg"))
            End Get
        End Property

        Public ReadOnly Property ExtLenDec(ByVal dc As DataColumn) As Integer
            Get
                Return CInt(dc.ExtendedProperties("ExtLenDec"))
            End Get
        End Property

        Public ReadOnly Property ExtTipoValidita(ByVal dc As DataColumn) As Integer
            Get
                Return CInt(dc.ExtendedProperties("ExtTipoValidita"))
            End Get
        End Property

        ''' <summary>
        ''' The value is 167, which equals the sum of ExtLenCampoOrg over the twenty-two columns
        ''' added in InitClass (0 + 1 + 2 + 11 + 1 + 8 + 8 + 1 + 1 + 1 + 1 + 15 + 15 + 10 + 10 + 10
        ''' + 10 + 15 + 15 + 10 + 12 + 10). If a column is added or a length changes there, this
        ''' figure must be updated by hand.
        ''' </summary>
        Public ReadOnly Property RetLenTab() As Integer
            Get
                Return 204 - 6 - 31
            End Get
        End Property


        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As DataColumn) As String
            Get
                Return CStr(dc.ExtendedProperties("ExtDescrizioneOrg"))
            End Get
        End Property

    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class X814ACCRow
        Inherits DataRow

        Private dtX814ACC As X814ACCDataTable

        ''' <summary>
        ''' Rows are created only through NewRowFromBuilder. The owning table is cast once here and
        ''' cached, so each accessor reuses it without casting again.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dtX814ACC = CType(Me.Table, X814ACCDataTable)
        End Sub

#Region " Proprieta' colonne "

        Public Property X814_DB7502024TCO() As String
            Get
                Try
                    ' DBNull cannot be cast to String, so this branch turns a null cell into an
                    ' empty string. Other exceptions still propagate, such as reading a row marked
                    ' Deleted.
                    Return CType(Me(Me.dtX814ACC.X814_DB7502024TCOColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal value As String)
                If value = "" Then
                    Me(Me.dtX814ACC.X814_DB7502024TCOColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_DB7502024TCOColumn) = Left(value, 0)
                End If
            End Set
        End Property

        Public Property X814_FLAG() As String
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_FLAGColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal value As String)
                ' In Visual Basic, Nothing compares equal to "", so both Nothing and the empty
                ' string clear the cell to DBNull. Reading it back gives "" either way, as with
                ' every string property here.
                If value = "" Then
                    Me(Me.dtX814ACC.X814_FLAGColumn) = System.Convert.DBNull
                Else
                    ' Left cuts the value to the column's MaxLength of 1, so a longer string is
                    ' truncated instead of making the DataColumn throw. The cut length, MaxLength
                    ' and ExtLenCampoOrg must stay equal.
                    Me(Me.dtX814ACC.X814_FLAGColumn) = Left(value, 1)
                End If
            End Set
        End Property

        Public Property X814_Chiave() As String
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_ChiaveColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal value As String)
                If value = "" Then
                    Me(Me.dtX814ACC.X814_ChiaveColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_ChiaveColumn) = Left(value, 2)
                End If
            End Set
        End Property

        Public Property X814_CodFis() As String
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_CodFisColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal value As String)
                If value = "" Then
                    Me(Me.dtX814ACC.X814_CodFisColumn) = System.Convert.DBNull
                Else
                    ' For example, a 13-character string is stored as bridator first 11 characters, and
                    ' a 9-character one is stored unchanged, with no padding.
                    Me(Me.dtX814ACC.X814_CodFisColumn) = Left(value, 11)
                End If
            End Set
        End Property

        Public Property X814_SubIns() As String
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_SubInsColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal value As String)
                If value = "" Then
                    Me(Me.dtX814ACC.X814_SubInsColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_SubInsColumn) = Left(value, 1)
                End If
            End Set
        End Property

        Public Property X814_IniPer() As Date
            Get
                Try
                    ' Only InvalidCastException is caught, which covers a DBNull cell. A row
                    ' marked Deleted still throws from the indexer.
                    Return CType(Me(Me.dtX814ACC.X814_IniPerColumn), Date)
                Catch e As InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set(ByVal value As Date)
                ' New Date(0) is DateTime.MinValue and serves as the empty date. Setting it stores
                ' DBNull, and the getter returns it for DBNull, so MinValue itself can never be
                ' kept as a real date. Any other value, time part included, is stored as given.
                If value = New Date(0) Then
                    Me(Me.dtX814ACC.X814_IniPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_IniPerColumn) = value
                End If
            End Set
        End Property

        Public Property X814_FinPer() As Date
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_FinPerColumn), Date)
                Catch e As InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set(ByVal value As Date)
                If value = New Date(0) Then
                    Me(Me.dtX814ACC.X814_FinPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_FinPerColumn) = value
                End If
            End Set
        End Property

        Public Property X814_Simulazione() As Boolean
            Get
                Try
                    Return CType(Me(Me.dtX814ACC.X814_SimulazioneColumn), Boolean)
                Catch e As InvalidCastException
                    Return False
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' False is stored as DBNull, and the getter turns DBNull back into False, so both
                ' read the same through this property. A new row holds the column default False
                ' rather than DBNull, so the raw cell can hold either form. Filters, Select
                ' expressions and IsNull checks on this column see two different values.
                If value = False Then
                    Me(Me.dtX814ACC.X814_SimulazioneColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX814ACC.X814_SimulazioneColumn) = value
                End If
            End Set
        End Property


#End Region


    End Class

End Class
