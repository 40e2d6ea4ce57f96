Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X803RGRow
        Inherits Global.System.Data.DataRow
        
        Public Property X803_VarDimVal47() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal47Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_VarDimVal47Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal47Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler11Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler11Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler12Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler13Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler13Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal49() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal49Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_VarDimVal49Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal49Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal50() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal50Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_VarDimVal50Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal50Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarDimVal51() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarDimVal51Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_VarDimVal51Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarDimVal51Column) = value
                End If
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class X804REDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcX804_DB7502024TCO As Global.System.Data.DataColumn
        
        Private dcX804_FLAG As Global.System.Data.DataColumn
        
        Private dcX804_Chiave As Global.System.Data.DataColumn
        
        Private dcX804_CodFis As Global.System.Data.DataColumn
        
        Private dcX804_SubIns As Global.System.Data.DataColumn
        
        Private dcX804_IniPer As Global.System.Data.DataColumn
        
        Private dcX804_FinPer As Global.System.Data.DataColumn
        
        Private dcX804_Simulazione As Global.System.Data.DataColumn
        
        Private dcX804_TipoDich As Global.System.Data.DataColumn
        
        Private dcX804_VarConOrd As Global.System.Data.DataColumn
        
        Private dcX804_ConOrd As Global.System.Data.DataColumn
        
        Private dcX804_RipCodif As Global.System.Data.DataColumn
        
        Private dcX804_E1DesAt As Global.System.Data.DataColumn
        
        Private dcX804_E1Codif As Global.System.Data.DataColumn
        
        Private dcX804_TraStudi As Global.System.Data.DataColumn
        
        Private dcX804_E1CauseStu As Global.System.Data.DataColumn
        
        Private dcX804_VarAttE As Global.System.Data.DataColumn
        
        Private dcX804_CodComAt As Global.System.Data.DataColumn
        
        Private dcX804_ComAt As Global.System.Data.DataColumn
        
        Private dcX804_ProAt As Global.System.Data.DataColumn
        
        Private dcX804_IndAt As Global.System.Data.DataColumn
        
        Private dcX804_CapAt As Global.System.Data.DataColumn
        
        Private dcX804_AmmRit As Global.System.Data.DataColumn
        
        Private dcX804_E2 As Global.System.Data.DataColumn
        
        Private dcX804_E3 As Global.System.Data.DataColumn
        
        Private dcX804_E4 As Global.System.Data.DataColumn
        
        Private dcX804_E5Altro As Global.System.Data.DataColumn
        
        Private dcX804_E7QuoteAmm As Global.System.Data.DataColumn
        
        Private dcX804_Filler01 As Global.System.Data.DataColumn
        
        Private dcX804_Filler02 As Global.System.Data.DataColumn
        
        Private dcX804_E7Magg As Global.System.Data.DataColumn
        
        Private dcX804_E7Magg_29 As Global.System.Data.DataColumn
        
        Private dcX804_E8Canoni As Global.System.Data.DataColumn
        
        Private dcX804_E8Magg As Global.System.Data.DataColumn
        
        Private dcX804_E8Magg_29 As Global.System.Data.DataColumn
        
        Private dcX804_E9 As Global.System.Data.DataColumn
        
        Private dcX804_E10Altre As Global.System.Data.DataColumn
        
        Private dcX804_E10Amm As Global.System.Data.DataColumn
        
        Private dcX804_E11 As Global.System.Data.DataColumn
        
        Private dcX804_E11CoCoCo As Global.System.Data.DataColumn
        
        Private dcX804_Filler03 As Global.System.Data.DataColumn
        
        Private dcX804_E12 As Global.System.Data.DataColumn
        
        Private dcX804_E12DiCui As Global.System.Data.DataColumn
        
        Private dcX804_E13 As Global.System.Data.DataColumn
        
        Private dcX804_E14 As Global.System.Data.DataColumn
        
        Private dcX804_E15Altre As Global.System.Data.DataColumn
        
        Private dcX804_E15c2 As Global.System.Data.DataColumn
        
        Private dcX804_E16Alb As Global.System.Data.DataColumn
        
        Private dcX804_E16Altre As Global.System.Data.DataColumn
        
        Private dcX804_E17 As Global.System.Data.DataColumn
        
        Private dcX804_E17AlbMan As Global.System.Data.DataColumn
        
        Private dcX804_E17ServMan As Global.System.Data.DataColumn
        
        Private dcX804_E18 As Global.System.Data.DataColumn
        
        Private dcX804_E19CostiCarb As Global.System.Data.DataColumn
        
        Private dcX804_E19Altre As Global.System.Data.DataColumn
        
        Private dcX804_Filler04 As Global.System.Data.DataColumn
        
        Private dcX804_Filler05 As Global.System.Data.DataColumn
        
        Private dcX804_E19c3 As Global.System.Data.DataColumn
        
        Private dcX804_C_TipoTras As Global.System.Data.DataColumn
        
        Private dcX804_C_GGCalc_18 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGPeriodo_18 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGCalc_19 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGPeriodo_19 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGCalc_20 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGPeriodo_20 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGCalc_21 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGPeriodo_21 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGCalc_22 As Global.System.Data.DataColumn
        
        Private dcX804_C_GGPeriodo_22 As Global.System.Data.DataColumn
        
        Private dcX804_C_Cos5_18 As Global.System.Data.DataColumn
        
        Private dcX804_C_Cos5_19 As Global.System.Data.DataColumn
        
        Private dcX804_C_Cos5_20 As Global.System.Data.DataColumn
        
        Private dcX804_C_Cos5_21 As Global.System.Data.DataColumn
        
        Private dcX804_C_Cos5_22 As Global.System.Data.DataColumn
        
        Private dcX804_C_Cos5_23 As Global.System.Data.DataColumn
        
        Private dcX804_C_Spe5_18 As Global.System.Data.DataColumn
        
        Private dcX804_C_Spe5_19 As Global.System.Data.DataColumn
        
        Private dcX804_C_Spe5_20 As Global.System.Data.DataColumn
        
        Private dcX804_C_Spe5_21 As Global.System.Data.DataColumn
        
        Private dcX804_C_Spe5_22 As Global.System.Data.DataColumn
        
        Private dcX804_C_Spe5_23 As Global.System.Data.DataColumn
        
        Private dcX804_S24_c1Num As Global.System.Data.DataColumn
        
        Private dcX804_S24_c2Imp As Global.System.Data.DataColumn
        
        Private dcX804_S24_c3Num As Global.System.Data.DataColumn
        
        Private dcX804_S24_c4Imp As Global.System.Data.DataColumn
        
        Private dcX804_S25_c1Num As Global.System.Data.DataColumn
        
        Private dcX804_S25_c2Imp As Global.System.Data.DataColumn
        
        Private dcX804_S25_c3Num As Global.System.Data.DataColumn
        
        Private dcX804_S25_c4Imp As Global.System.Data.DataColumn
        
        Private dcX804_Filler07 As Global.System.Data.DataColumn
        
        Private dcX804_Filler08 As Global.System.Data.DataColumn
        
        Private dcX804_EsenteIva As Global.System.Data.DataColumn
        
        Private dcX804_VolAff As Global.System.Data.DataColumn
        
        Private dcX804_AltreOp As Global.System.Data.DataColumn
        
        Private dcX804_G17_StudiB As Global.System.Data.DataColumn
        
        Private dcX804_Iva As Global.System.Data.DataColumn
        
        Private dcX804_SplitPayment As Global.System.Data.DataColumn
        
        Private dcX804_IvaDiCuiAnniPrec As Global.System.Data.DataColumn
        
        Private dcX804_IvaDiCuiAnnoCorr As Global.System.Data.DataColumn
        
        Private dcX804_G19_StudiC As Global.System.Data.DataColumn
        
        Private dcX804_AltraIva As Global.System.Data.DataColumn
        
        Private dcX804_Filler06 As Global.System.Data.DataColumn
        
        Private dcX804_H_ValBeniStr As Global.System.Data.DataColumn
        
        Private dcX804_Filler09 As Global.System.Data.DataColumn
        
        Private dcX804_E18A As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("X804RE")
            Me.InitClass
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub InitVars()
            Me.dcX804_DB7502024TCO = Me.Columns("X804_DB7502024TCO")
            Me.dcX804_FLAG = Me.Columns("X804_FLAG")
            Me.dcX804_Chiave = Me.Columns("X804_Chiave")
            Me.dcX804_CodFis = Me.Columns("X804_CodFis")
            Me.dcX804_SubIns = Me.Columns("X804_SubIns")
            Me.dcX804_IniPer = Me.Columns("X804_IniPer")
            Me.dcX804_FinPer = Me.Columns("X804_FinPer")
            Me.dcX804_Simulazione = Me.Columns("X804_Simulazione")
            Me.dcX804_TipoDich = Me.Columns("X804_TipoDich")
            Me.dcX804_VarConOrd = Me.Columns("X804_VarConOrd")
            Me.dcX804_ConOrd = Me.Columns("X804_ConOrd")
            Me.dcX804_RipCodif = Me.Columns("X804_RipCodif")
            Me.dcX804_E1DesAt = Me.Columns("X804_E1DesAt")
            Me.dcX804_E1Codif = Me.Columns("X804_E1Codif")
            Me.dcX804_TraStudi = Me.Columns("X804_TraStudi")
            Me.dcX804_E1CauseStu = Me.Columns("X804_E1CauseStu")
            Me.dcX804_VarAttE = Me.Columns("X804_VarAttE")
            Me.dcX804_CodComAt = Me.Columns("X804_CodComAt")
            Me.dcX804_ComAt = Me.Columns("X804_ComAt")
            Me.dcX804_ProAt = Me.Columns("X804_ProAt")
            Me.dcX804_IndAt = Me.Columns("X804_IndAt")
            Me.dcX804_CapAt = Me.Columns("X804_CapAt")
            Me.dcX804_AmmRit = Me.Columns("X804_AmmRit")
            Me.dcX804_E2 = Me.Columns("X804_E2")
            Me.dcX804_E3 = Me.Columns("X804_E3")
            Me.dcX804_E4 = Me.Columns("X804_E4")
            Me.dcX804_E5Altro = Me.Columns("X804_E5Altro")
            Me.dcX804_E7QuoteAmm = Me.Columns("X804_E7QuoteAmm")
            Me.dcX804_Filler01 = Me.Columns("X804_Filler01")
            Me.dcX804_Filler02 = Me.Columns("X804_Filler02")
            Me.dcX804_E7Magg = Me.Columns("X804_E7Magg")
            Me.dcX804_E7Magg_29 = Me.Columns("X804_E7Magg_29")
            Me.dcX804_E8Canoni = Me.Columns("X804_E8Canoni")
            Me.dcX804_E8Magg = Me.Columns("X804_E8Magg")
            Me.dcX804_E8Magg_29 = Me.Columns("X804_E8Magg_29")
            Me.dcX804_E9 = Me.Columns("X804_E9")
            Me.dcX804_E10Altre = Me.Columns("X804_E10Altre")
            Me.dcX804_E10Amm = Me.Columns("X804_E10Amm")
            Me.dcX804_E11 = Me.Columns("X804_E11")
            Me.dcX804_E11CoCoCo = Me.Columns("X804_E11CoCoCo")
            Me.dcX804_Filler03 = Me.Columns("X804_Filler03")
            Me.dcX804_E12 = Me.Columns("X804_E12")
            Me.dcX804_E12DiCui = Me.Columns("X804_E12DiCui")
            Me.dcX804_E13 = Me.Columns("X804_E13")
            Me.dcX804_E14 = Me.Columns("X804_E14")
            Me.dcX804_E15Altre = Me.Columns("X804_E15Altre")
            Me.dcX804_E15c2 = Me.Columns("X804_E15c2")
            Me.dcX804_E16Alb = Me.Columns("X804_E16Alb")
            Me.dcX804_E16Altre = Me.Columns("X804_E16Altre")
            Me.dcX804_E17 = Me.Columns("X804_E17")
            Me.dcX804_E17AlbMan = Me.Columns("X804_E17AlbMan")
            Me.dcX804_E17ServMan = Me.Columns("X804_E17ServMan")
            Me.dcX804_E18 = Me.Columns("X804_E18")
            Me.dcX804_E19CostiCarb = Me.Columns("X804_E19CostiCarb")
            Me.dcX804_E19Altre = Me.Columns("X804_E19Altre")
            Me.dcX804_Filler04 = Me.Columns("X804_Filler04")
            Me.dcX804_Filler05 = Me.Columns("X804_Filler05")
            Me.dcX804_E19c3 = Me.Columns("X804_E19c3")
            Me.dcX804_C_TipoTras = Me.Columns("X804_C_TipoTras")
            Me.dcX804_C_GGCalc_18 = Me.Columns("X804_C_GGCalc_18")
            Me.dcX804_C_GGPeriodo_18 = Me.Columns("X804_C_GGPeriodo_18")
            Me.dcX804_C_GGCalc_19 = Me.Columns("X804_C_GGCalc_19")
            Me.dcX804_C_GGPeriodo_19 = Me.Columns("X804_C_GGPeriodo_19")
            Me.dcX804_C_GGCalc_20 = Me.Columns("X804_C_GGCalc_20")
            Me.dcX804_C_GGPeriodo_20 = Me.Columns("X804_C_GGPeriodo_20")
            Me.dcX804_C_GGCalc_21 = Me.Columns("X804_C_GGCalc_21")
            Me.dcX804_C_GGPeriodo_21 = Me.Columns("X804_C_GGPeriodo_21")
            Me.dcX804_C_GGCalc_22 = Me.Columns("X804_C_GGCalc_22")
            Me.dcX804_C_GGPeriodo_22 = Me.Columns("X804_C_GGPeriodo_22")
            Me.dcX804_C_Cos5_18 = Me.Columns("X804_C_Cos5_18")
            Me.dcX804_C_Cos5_19 = Me.Columns("X804_C_Cos5_19")
            Me.dcX804_C_Cos5_20 = Me.Columns("X804_C_Cos5_20")
            Me.dcX804_C_Cos5_21 = Me.Columns("X804_C_Cos5_21")
            Me.dcX804_C_Cos5_22 = Me.Columns("X804_C_Cos5_22")
            Me.dcX804_C_Cos5_23 = Me.Columns("X804_C_Cos5_23")
            Me.dcX804_C_Spe5_18 = Me.Columns("X804_C_Spe5_18")
            Me.dcX804_C_Spe5_19 = Me.Columns("X804_C_Spe5_19")
            Me.dcX804_C_Spe5_20 = Me.Columns("X804_C_Spe5_20")
            Me.dcX804_C_Spe5_21 = Me.Columns("X804_C_Spe5_21")
            Me.dcX804_C_Spe5_22 = Me.Columns("X804_C_Spe5_22")
            Me.dcX804_C_Spe5_23 = Me.Columns("X804_C_Spe5_23")
            Me.dcX804_S24_c1Num = Me.Columns("X804_S24_c1Num")
            Me.dcX804_S24_c2Imp = Me.Columns("X804_S24_c2Imp")
            Me.dcX804_S24_c3Num = Me.Columns("X804_S24_c3Num")
            Me.dcX804_S24_c4Imp = Me.Columns("X804_S24_c4Imp")
            Me.dcX804_S25_c1Num = Me.Columns("X804_S25_c1Num")
            Me.dcX804_S25_c2Imp = Me.Columns("X804_S25_c2Imp")
            Me.dcX804_S25_c3Num = Me.Columns("X804_S25_c3Num")
            Me.dcX804_S25_c4Imp = Me.Columns("X804_S25_c4Imp")
            Me.dcX804_Filler07 = Me.Columns("X804_Filler07")
            Me.dcX804_Filler08 = Me.Columns("X804_Filler08")
            Me.dcX804_EsenteIva = Me.Columns("X804_EsenteIva")
            Me.dcX804_VolAff = Me.Columns("X804_VolAff")
            Me.dcX804_AltreOp = Me.Columns("X804_AltreOp")
            Me.dcX804_G17_StudiB = Me.Columns("X804_G17_StudiB")
            Me.dcX804_Iva = Me.Columns("X804_Iva")
            Me.dcX804_SplitPayment = Me.Columns("X804_SplitPayment")
            Me.dcX804_IvaDiCuiAnniPrec = Me.Columns("X804_IvaDiCuiAnniPrec")
            Me.dcX804_IvaDiCuiAnnoCorr = Me.Columns("X804_IvaDiCuiAnnoCorr")
            Me.dcX804_G19_StudiC = Me.Columns("X804_G19_StudiC")
            Me.dcX804_AltraIva = Me.Columns("X804_AltraIva")
            Me.dcX804_Filler06 = Me.Columns("X804_Filler06")
            Me.dcX804_H_ValBeniStr = Me.Columns("X804_H_ValBeniStr")
            Me.dcX804_Filler09 = Me.Columns("X804_Filler09")
            Me.dcX804_E18A = Me.Columns("X804_E18A")
        End Sub
        
    End Class
    
End Class
