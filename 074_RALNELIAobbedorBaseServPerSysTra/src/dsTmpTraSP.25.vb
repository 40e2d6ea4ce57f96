Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP
    Inherits DataSetBase

    Partial Public Class X813RNRow
        Inherits DataRow

        ''' <summary>
        ''' Empty text and DBNull stand for each other here. The setter stores "" as DBNull and the
        ''' getter returns DBNull as "", so callers never receive DBNull.
        ''' </summary>
        Public Property X813_A2023_GG() As String
            Get
                ' Casting DBNull to String throws InvalidCastException, and that is how a null
                ' column becomes "". Any other exception type still propagates to the caller.
                Try
                    Return CType(Me(dtX813RN.X813_A2023_GGColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                ' In Visual Basic, Nothing compares equal to "", so a Nothing value is also stored
                ' as DBNull and never reaches Left.
                If (value = "") Then
                    Me(dtX813RN.X813_A2023_GGColumn) = Convert.DBNull
                Else
                    ' Only the first three characters are kept, so "ABCDE" is stored as "ABC".
                    ' Values of three characters or fewer are stored unchanged.
                    Me(dtX813RN.X813_A2023_GGColumn) = Left(value, 3)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The Decimal properties share one rule: zero is stored as DBNull and DBNull reads back as
        ''' 0. After a round trip, an unset figure and a zero figure cannot be told apart.
        ''' </summary>
        Public Property X813_A2023_Beni() As Decimal
            Get
                Try
                    ' DBNull cannot be cast to Decimal, so this catch is the path taken for a null
                    ' column.
                    Return CType(Me(dtX813RN.X813_A2023_BeniColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                ' Decimal equality ignores scale, so 0.00 is stored as DBNull as well. Negative
                ' values are not zero and are stored as given.
                If (value = 0) Then
                    Me(dtX813RN.X813_A2023_BeniColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2023_BeniColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2023_Imm() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2023_ImmColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2023_ImmColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2023_ImmColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2023_ImmA10() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2023_ImmA10Column), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2023_ImmA10Column) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2023_ImmA10Column) = value
                End If
            End Set
        End Property

        Public Property X813_A2023_ImmAb() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2023_ImmAbColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2023_ImmAbColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2023_ImmAbColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2023_Altre() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2023_AltreColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2023_AltreColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2023_AltreColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2023_Comuni() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2023_ComuniColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2023_ComuniColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2023_ComuniColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2021_Ricavi() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2021_RicaviColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2021_RicaviColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2021_RicaviColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2021_IncRim() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2021_IncRimColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2021_IncRimColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2021_IncRimColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2021_Prov() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2021_ProvColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2021_ProvColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2021_ProvColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2022_Ricavi() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2022_RicaviColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2022_RicaviColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2022_RicaviColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2022_IncRim() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2022_IncRimColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2022_IncRimColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2022_IncRimColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2022_Prov() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2022_ProvColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2022_ProvColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2022_ProvColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2023_Ricavi() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2023_RicaviColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2023_RicaviColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2023_RicaviColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2023_IncRim() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2023_IncRimColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2023_IncRimColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2023_IncRimColumn) = value
                End If
            End Set
        End Property

        Public Property X813_A2023_Prov() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2023_ProvColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_A2023_ProvColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2023_ProvColumn) = value
                End If
            End Set
        End Property

        Public Property X813_S19_Man() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_S19_ManColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_S19_ManColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_S19_ManColumn) = value
                End If
            End Set
        End Property

        Public Property X813_UtiliCorr() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_UtiliCorrColumn), Decimal)
                Catch e As InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(dtX813RN.X813_UtiliCorrColumn) = Convert.DBNull
                Else
                    Me(dtX813RN.X813_UtiliCorrColumn) = value
                End If
            End Set
        End Property

    End Class

    <DebuggerStepThrough()>
    Partial Public Class X814ACCDataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' These fields cache the table's columns. InitVars fills them by column name, and until it
        ''' runs they are Nothing.
        ''' </summary>
        Private dcX814_DB7502024TCO As DataColumn
        Private dcX814_FLAG As DataColumn
        Private dcX814_Chiave As DataColumn
        Private dcX814_CodFis As DataColumn
        Private dcX814_SubIns As DataColumn
        Private dcX814_IniPer As DataColumn
        Private dcX814_FinPer As DataColumn
        Private dcX814_Simulazione As DataColumn
        Private dcX814_TipoDich As DataColumn
        Private dcX814_TraAcc As DataColumn
        Private dcX814_TraCre As DataColumn
        Private dcX814_IQ_ImpVer_1 As DataColumn
        Private dcX814_IQ_ImpVer_2 As DataColumn
        Private dcX814_IR24 As DataColumn
        Private dcX814_IQ_RidAcc_1 As DataColumn
        Private dcX814_IQ_RidAcc_2 As DataColumn
        Private dcX814_IQ_RidAcc_3 As DataColumn
        Private dcX814_Q49IAccdovuto As DataColumn
        Private dcX814_Q49IIAccdovuto As DataColumn
        Private dcX814_Q49EccF24 As DataColumn
        Private dcX814_T103c1 As DataColumn
        Private dcX814_X51DiCui As DataColumn

        ''' <summary>
        ''' InitClass runs before the base settings are assigned, so the columns exist once this
        ''' constructor returns.
        ''' </summary>
        Friend Sub New()
            MyBase.New("X814ACC")
            InitClass()
            NomeDatabase = ""
            OrdineAggiornamento = 0
        End Sub

        ''' <summary>
        ''' Only the name of the given table is taken. No columns or rows are copied and InitClass
        ''' is not called, so InitVars finds columns only after they have been added by other means.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = ""
            OrdineAggiornamento = 0
        End Sub

        ''' <summary>
        ''' Looking up a name that is not in the collection returns Nothing rather than throwing. A
        ''' renamed or absent column therefore leaves bridator field Nothing with no error, so call this
        ''' only after all columns exist and their names match these strings.
        ''' </summary>
        Friend Sub InitVars()
            dcX814_DB7502024TCO = Columns("X814_DB7502024TCO")
            dcX814_FLAG = Columns("X814_FLAG")
            dcX814_Chiave = Columns("X814_Chiave")
            dcX814_CodFis = Columns("X814_CodFis")
            dcX814_SubIns = Columns("X814_SubIns")
            dcX814_IniPer = Columns("X814_IniPer")
            dcX814_FinPer = Columns("X814_FinPer")
            dcX814_Simulazione = Columns("X814_Simulazione")
            dcX814_TipoDich = Columns("X814_TipoDich")
            dcX814_TraAcc = Columns("X814_TraAcc")
            dcX814_TraCre = Columns("X814_TraCre")
            dcX814_IQ_ImpVer_1 = Columns("X814_IQ_ImpVer_1")
            dcX814_IQ_ImpVer_2 = Columns("X814_IQ_ImpVer_2")
            dcX814_IR24 = Columns("X814_IR24")
            dcX814_IQ_RidAcc_1 = Columns("X814_IQ_RidAcc_1")
            dcX814_IQ_RidAcc_2 = Columns("X814_IQ_RidAcc_2")
            dcX814_IQ_RidAcc_3 = Columns("X814_IQ_RidAcc_3")
            dcX814_Q49IAccdovuto = Columns("X814_Q49IAccdovuto")
            dcX814_Q49IIAccdovuto = Columns("X814_Q49IIAccdovuto")
            dcX814_Q49EccF24 = Columns("X814_Q49EccF24")
            dcX814_T103c1 = Columns("X814_T103c1")
            dcX814_X51DiCui = Columns("X814_X51DiCui")
        End Sub

    End Class

End Class
