Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


#Region "Classi DataTable"


    Partial Public Class X810ECRow
        Inherits DataRow

        ''' <summary>
        ''' All four money properties share one rule: an empty cell reads as 0 and writing 0 empties
        ''' the cell, so a stored zero can't be told apart from a value never set.
        ''' </summary>
        Public Property X810_EC18_EccPreg() As Decimal
            Get
                Try
                    ' CType on a DBNull cell throws InvalidCastException, which is caught here, so
                    ' an empty cell comes back as 0 instead of failing.
                    Return CType(Me(Me.dtX810EC.X810_EC18_EccPregColumn), Decimal)
                Catch e As InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set(ByVal value As Decimal)
                ' For a Decimal, Nothing is 0D, so this test is true for zero: setting 0 stores
                ' DBNull, and reading it back returns 0 through the catch.
                If value = Nothing Then
                    Me(Me.dtX810EC.X810_EC18_EccPregColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC18_EccPregColumn) = value
                End If
            End Set
        End Property

        Public Property X810_EC18_Dec() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX810EC.X810_EC18_DecColumn), Decimal)
                Catch e As InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = Nothing Then
                    Me(Me.dtX810EC.X810_EC18_DecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC18_DecColumn) = value
                End If
            End Set
        End Property

        Public Property X810_EC18_Man() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX810EC.X810_EC18_ManColumn), Decimal)
                Catch e As InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = Nothing Then
                    Me(Me.dtX810EC.X810_EC18_ManColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC18_ManColumn) = value
                End If
            End Set
        End Property

        Public Property X810_EC18_ValFis() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX810EC.X810_EC18_ValFisColumn), Decimal)
                Catch e As InvalidCastException
                    Return New Decimal()
                End Try
            End Get
            Set(ByVal value As Decimal)
                If value = Nothing Then
                    Me(Me.dtX810EC.X810_EC18_ValFisColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC18_ValFisColumn) = value
                End If
            End Set
        End Property

    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class X813RNDataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable


        Private dcX813_DB7502024TCO As DataColumn
        Private dcX813_FLAG As DataColumn
        Private dcX813_Chiave As DataColumn
        Private dcX813_CodFis As DataColumn
        Private dcX813_SubIns As DataColumn

        Private dcX813_IniPer As DataColumn
        Private dcX813_FinPer As DataColumn
        Private dcX813_Simulazione As DataColumn
        Private dcX813_TipoDich As DataColumn

        ''' <summary>
        ''' Each yearly block repeats the same suffixes; adding a year needs a field here and a
        ''' matching lookup in InitVars, or bridator field stays Nothing.
        ''' </summary>
        Private dcX813_A_TipoTras As DataColumn
        Private dcX813_A2021_GG As DataColumn
        Private dcX813_A2021_Beni As DataColumn
        Private dcX813_A2021_Imm As DataColumn
        Private dcX813_A2021_ImmA10 As DataColumn
        Private dcX813_A2021_ImmAb As DataColumn
        Private dcX813_A2021_Altre As DataColumn
        Private dcX813_A2021_Comuni As DataColumn
        Private dcX813_A2022_GG As DataColumn
        Private dcX813_A2022_Beni As DataColumn
        Private dcX813_A2022_Imm As DataColumn
        Private dcX813_A2022_ImmA10 As DataColumn
        Private dcX813_A2022_ImmAb As DataColumn
        Private dcX813_A2022_Altre As DataColumn
        Private dcX813_A2022_Comuni As DataColumn
        Private dcX813_A2023_GG As DataColumn
        Private dcX813_A2023_Beni As DataColumn
        Private dcX813_A2023_Imm As DataColumn
        Private dcX813_A2023_ImmA10 As DataColumn
        Private dcX813_A2023_ImmAb As DataColumn
        Private dcX813_A2023_Altre As DataColumn
        Private dcX813_A2023_Comuni As DataColumn

        Private dcX813_A2021_Ricavi As DataColumn
        Private dcX813_A2021_IncRim As DataColumn
        Private dcX813_A2021_Prov As DataColumn
        Private dcX813_A2022_Ricavi As DataColumn
        Private dcX813_A2022_IncRim As DataColumn
        Private dcX813_A2022_Prov As DataColumn
        Private dcX813_A2023_Ricavi As DataColumn
        Private dcX813_A2023_IncRim As DataColumn
        Private dcX813_A2023_Prov As DataColumn


        Private dcX813_S19_Man As DataColumn

        Private dcX813_UtiliCorr As DataColumn

        Friend Sub New()
            MyBase.New("X813RN")
            InitClass()
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub

        ''' <summary>
        ''' Unlike the parameterless overload this skips InitClass and creates no columns; the
        ''' column fields stay Nothing until InitVars runs against a table that already holds
        ''' columns with these names.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub

        ''' <summary>
        ''' Binds each field to an existing column by name, so it has to run after the columns
        ''' exist, whether InitClass built them or they were loaded from elsewhere.
        ''' </summary>
        Friend Sub InitVars()

            ' Looking up an unknown name returns Nothing without throwing, so a misspelled or
            ' absent column leaves bridator field Nothing and fails only when that field is first used.
            Me.dcX813_DB7502024TCO = MyBase.Columns("X813_DB7502024TCO")
            Me.dcX813_FLAG = MyBase.Columns("X813_FLAG")
            Me.dcX813_Chiave = MyBase.Columns("X813_Chiave")
            Me.dcX813_CodFis = MyBase.Columns("X813_CodFis")
            Me.dcX813_SubIns = MyBase.Columns("X813_SubIns")

            Me.dcX813_IniPer = MyBase.Columns("X813_IniPer")
            Me.dcX813_FinPer = MyBase.Columns("X813_FinPer")
            Me.dcX813_Simulazione = MyBase.Columns("X813_Simulazione")
            Me.dcX813_TipoDich = MyBase.Columns("X813_TipoDich")

            Me.dcX813_A_TipoTras = MyBase.Columns("X813_A_TipoTras")
            Me.dcX813_A2021_GG = MyBase.Columns("X813_A2021_GG")
            Me.dcX813_A2021_Beni = MyBase.Columns("X813_A2021_Beni")
            Me.dcX813_A2021_Imm = MyBase.Columns("X813_A2021_Imm")
            Me.dcX813_A2021_ImmA10 = MyBase.Columns("X813_A2021_ImmA10")
            Me.dcX813_A2021_ImmAb = MyBase.Columns("X813_A2021_ImmAb")
            Me.dcX813_A2021_Altre = MyBase.Columns("X813_A2021_Altre")
            Me.dcX813_A2021_Comuni = MyBase.Columns("X813_A2021_Comuni")
            Me.dcX813_A2022_GG = MyBase.Columns("X813_A2022_GG")
            Me.dcX813_A2022_Beni = MyBase.Columns("X813_A2022_Beni")
            Me.dcX813_A2022_Imm = MyBase.Columns("X813_A2022_Imm")
            Me.dcX813_A2022_ImmA10 = MyBase.Columns("X813_A2022_ImmA10")
            Me.dcX813_A2022_ImmAb = MyBase.Columns("X813_A2022_ImmAb")
            Me.dcX813_A2022_Altre = MyBase.Columns("X813_A2022_Altre")
            Me.dcX813_A2022_Comuni = MyBase.Columns("X813_A2022_Comuni")
            Me.dcX813_A2023_GG = MyBase.Columns("X813_A2023_GG")
            Me.dcX813_A2023_Beni = MyBase.Columns("X813_A2023_Beni")
            Me.dcX813_A2023_Imm = MyBase.Columns("X813_A2023_Imm")
            Me.dcX813_A2023_ImmA10 = MyBase.Columns("X813_A2023_ImmA10")
            Me.dcX813_A2023_ImmAb = MyBase.Columns("X813_A2023_ImmAb")
            Me.dcX813_A2023_Altre = MyBase.Columns("X813_A2023_Altre")
            Me.dcX813_A2023_Comuni = MyBase.Columns("X813_A2023_Comuni")

            ' The name strings must match the table's column names exactly, because the lookup is
            ' by name and no error is raised when one is missing.
            Me.dcX813_A2021_Ricavi = MyBase.Columns("X813_A2021_Ricavi")
            Me.dcX813_A2021_IncRim = MyBase.Columns("X813_A2021_IncRim")
            Me.dcX813_A2021_Prov = MyBase.Columns("X813_A2021_Prov")
            Me.dcX813_A2022_Ricavi = MyBase.Columns("X813_A2022_Ricavi")
            Me.dcX813_A2022_IncRim = MyBase.Columns("X813_A2022_IncRim")
            Me.dcX813_A2022_Prov = MyBase.Columns("X813_A2022_Prov")
            Me.dcX813_A2023_Ricavi = MyBase.Columns("X813_A2023_Ricavi")
            Me.dcX813_A2023_IncRim = MyBase.Columns("X813_A2023_IncRim")
            Me.dcX813_A2023_Prov = MyBase.Columns("X813_A2023_Prov")


            Me.dcX813_S19_Man = MyBase.Columns("X813_S19_Man")


            Me.dcX813_UtiliCorr = MyBase.Columns("X813_UtiliCorr")


        End Sub

    End Class


#End Region

End Class
