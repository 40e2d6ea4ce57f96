Option Strict Off
Option Explicit On

Imports RALNELIA.obbedor.Base.Serv_PerSysTracont
Imports System
Imports System.Diagnostics
Imports Microsoft.VisualBasic
Imports Bridator.Framework.Base.Serv_DefBase

Namespace Global.BN.obbedor.Base.Serv_PerSysTracont
Partial Public Class dsTmpTraSP
    Inherits DataSetBase

    Partial Public Class X805IPDataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each column property returns the table's cached DataColumn field, and every row property
        ''' indexes through these fields. If a field were Nothing, row reads and writes for that
        ''' column would fail.
        ''' </summary>
        Public ReadOnly Property X805_DB7502024TCOColumn() As DataColumn
            Get
                Return dcX805_DB7502024TCO
            End Get
        End Property

        Public ReadOnly Property X805_FLAGColumn() As DataColumn
            Get
                Return dcX805_FLAG
            End Get
        End Property

        Public ReadOnly Property X805_ChiaveColumn() As DataColumn
            Get
                Return dcX805_Chiave
            End Get
        End Property

        Public ReadOnly Property X805_CodFisColumn() As DataColumn
            Get
                Return dcX805_CodFis
            End Get
        End Property

        Public ReadOnly Property X805_SubInsColumn() As DataColumn
            Get
                Return dcX805_SubIns
            End Get
        End Property

        Public ReadOnly Property X805_IniPerColumn() As DataColumn
            Get
                Return dcX805_IniPer
            End Get
        End Property

        Public ReadOnly Property X805_FinPerColumn() As DataColumn
            Get
                Return dcX805_FinPer
            End Get
        End Property

        Public ReadOnly Property X805_SimulazioneColumn() As DataColumn
            Get
                Return dcX805_Simulazione
            End Get
        End Property

        Public ReadOnly Property X805_TipoDichColumn() As DataColumn
            Get
                Return dcX805_TipoDich
            End Get
        End Property

        Public ReadOnly Property X805_FlagNoReColumn() As DataColumn
            Get
                Return dcX805_FlagNoRe
            End Get
        End Property

        Public ReadOnly Property X805_SemplifColumn() As DataColumn
            Get
                Return dcX805_Semplif
            End Get
        End Property

        Public ReadOnly Property X805_Ricart85ManColumn() As DataColumn
            Get
                Return dcX805_Ricart85Man
            End Get
        End Property

        Public ReadOnly Property X805_VarRimFinIRAPColumn() As DataColumn
            Get
                Return dcX805_VarRimFinIRAP
            End Get
        End Property

        Public ReadOnly Property X805_CostMatPrimeIRAPColumn() As DataColumn
            Get
                Return dcX805_CostMatPrimeIRAP
            End Get
        End Property

        Public ReadOnly Property X805_SpeTrasCorrIRAP1Column() As DataColumn
            Get
                Return dcX805_SpeTrasCorrIRAP1
            End Get
        End Property

        Public ReadOnly Property X805_SpeTrasCorrIRAP2Column() As DataColumn
            Get
                Return dcX805_SpeTrasCorrIRAP2
            End Get
        End Property

        Public ReadOnly Property X805_SpeTrasCorrIRAP3Column() As DataColumn
            Get
                Return dcX805_SpeTrasCorrIRAP3
            End Get
        End Property

        Public ReadOnly Property X805_CanLocBeniStruIRAPColumn() As DataColumn
            Get
                Return dcX805_CanLocBeniStruIRAP
            End Get
        End Property

        Public ReadOnly Property X805_ContrErLegge2ContColumn() As DataColumn
            Get
                Return dcX805_ContrErLegge2Cont
            End Get
        End Property

        Public ReadOnly Property X805_ContrErLegge2AumColumn() As DataColumn
            Get
                Return dcX805_ContrErLegge2Aum
            End Get
        End Property

        Public ReadOnly Property X805_ContrErLegge2DimColumn() As DataColumn
            Get
                Return dcX805_ContrErLegge2Dim
            End Get
        End Property

        Public ReadOnly Property X805_CostiServizi2ContColumn() As DataColumn
            Get
                Return dcX805_CostiServizi2Cont
            End Get
        End Property

        Public ReadOnly Property X805_CostiServizi2AumColumn() As DataColumn
            Get
                Return dcX805_CostiServizi2Aum
            End Get
        End Property

        Public ReadOnly Property X805_CostiServizi3DimColumn() As DataColumn
            Get
                Return dcX805_CostiServizi3Dim
            End Get
        End Property

        Public ReadOnly Property X805_AmmoMatConColumn() As DataColumn
            Get
                Return dcX805_AmmoMatCon
            End Get
        End Property

        Public ReadOnly Property X805_AmmoMatAltreAumColumn() As DataColumn
            Get
                Return dcX805_AmmoMatAltreAum
            End Get
        End Property

        Public ReadOnly Property X805_AmmoMatAltreDimColumn() As DataColumn
            Get
                Return dcX805_AmmoMatAltreDim
            End Get
        End Property

        Public ReadOnly Property X805_AmmoImmConColumn() As DataColumn
            Get
                Return dcX805_AmmoImmCon
            End Get
        End Property

        Public ReadOnly Property X805_AmmoImmAltreAumColumn() As DataColumn
            Get
                Return dcX805_AmmoImmAltreAum
            End Get
        End Property

        Public ReadOnly Property X805_AmmoImmAltreDimColumn() As DataColumn
            Get
                Return dcX805_AmmoImmAltreDim
            End Get
        End Property

        Public ReadOnly Property X805_RicvprestIRAPColumn() As DataColumn
            Get
                Return dcX805_RicvprestIRAP
            End Get
        End Property

        Public ReadOnly Property X805_VarRimLavIRAPColumn() As DataColumn
            Get
                Return dcX805_VarRimLavIRAP
            End Get
        End Property

        Public ReadOnly Property X805_VarCorsoLavIRAPColumn() As DataColumn
            Get
                Return dcX805_VarCorsoLavIRAP
            End Get
        End Property

        Public ReadOnly Property X805_IncrImmLavintIRAPColumn() As DataColumn
            Get
                Return dcX805_IncrImmLavintIRAP
            End Get
        End Property

        Public ReadOnly Property X805_AltriRicProvIRAPColumn() As DataColumn
            Get
                Return dcX805_AltriRicProvIRAP
            End Get
        End Property

        Public ReadOnly Property X805_IntAProvAssIRAPColumn() As DataColumn
            Get
                Return dcX805_IntAProvAssIRAP
            End Get
        End Property

        Public ReadOnly Property X805_CostMatPrimeIndIRAPColumn() As DataColumn
            Get
                Return dcX805_CostMatPrimeIndIRAP
            End Get
        End Property

        Public ReadOnly Property X805_CostiServiziIndIRAPColumn() As DataColumn
            Get
                Return dcX805_CostiServiziIndIRAP
            End Get
        End Property

        Public ReadOnly Property X805_CosBeniTerziIndIRAPColumn() As DataColumn
            Get
                Return dcX805_CosBeniTerziIndIRAP
            End Get
        End Property

        Public ReadOnly Property X805_AmmImmImmIndIRAPColumn() As DataColumn
            Get
                Return dcX805_AmmImmImmIndIRAP
            End Get
        End Property

        Public ReadOnly Property X805_AmmImmMatIndIRAPColumn() As DataColumn
            Get
                Return dcX805_AmmImmMatIndIRAP
            End Get
        End Property

        Public ReadOnly Property X805_VarMatPriIndIRAPColumn() As DataColumn
            Get
                Return dcX805_VarMatPriIndIRAP
            End Get
        End Property

        Public ReadOnly Property X805_OneriDivGestIRAPColumn() As DataColumn
            Get
                Return dcX805_OneriDivGestIRAP
            End Get
        End Property

        Public ReadOnly Property X805_IntPOnIRAPColumn() As DataColumn
            Get
                Return dcX805_IntPOnIRAP
            End Get
        End Property

        Public ReadOnly Property X805_Costiart11c1lBColumn() As DataColumn
            Get
                Return dcX805_Costiart11c1lB
            End Get
        End Property

        Public ReadOnly Property X805_QuotaIntLeasColumn() As DataColumn
            Get
                Return dcX805_QuotaIntLeas
            End Get
        End Property

        Public ReadOnly Property X805_SvalPerdCreditiColumn() As DataColumn
            Get
                Return dcX805_SvalPerdCrediti
            End Get
        End Property

        Public ReadOnly Property X805_ICIColumn() As DataColumn
            Get
                Return dcX805_ICI
            End Get
        End Property

        Public ReadOnly Property X805_AmmIndMarAvvColumn() As DataColumn
            Get
                Return dcX805_AmmIndMarAvv
            End Get
        End Property

        Public ReadOnly Property X805_InteressiPassIndColumn() As DataColumn
            Get
                Return dcX805_InteressiPassInd
            End Get
        End Property

        Public ReadOnly Property X805_VarAumIASIFRSc1Column() As DataColumn
            Get
                Return dcX805_VarAumIASIFRSc1
            End Get
        End Property

        Public ReadOnly Property X805_VarAumIASIFRSColumn() As DataColumn
            Get
                Return dcX805_VarAumIASIFRS
            End Get
        End Property

        Public ReadOnly Property X805_Ded99AumDivColumn() As DataColumn
            Get
                Return dcX805_Ded99AumDiv
            End Get
        End Property

        Public ReadOnly Property X805_Imp1AltVarAumColumn() As DataColumn
            Get
                Return dcX805_Imp1AltVarAum
            End Get
        End Property

        Public ReadOnly Property X805_Imp4AltVarAumColumn() As DataColumn
            Get
                Return dcX805_Imp4AltVarAum
            End Get
        End Property

        Public ReadOnly Property X805_Imp5AltVarAumColumn() As DataColumn
            Get
                Return dcX805_Imp5AltVarAum
            End Get
        End Property

        Public ReadOnly Property X805_Imp6AltVarAumColumn() As DataColumn
            Get
                Return dcX805_Imp6AltVarAum
            End Get
        End Property

        Public ReadOnly Property X805_Imp11AltVarAumColumn() As DataColumn
            Get
                Return dcX805_Imp11AltVarAum
            End Get
        End Property

        Public ReadOnly Property X805_SpeTrasCorrVarAum1Column() As DataColumn
            Get
                Return dcX805_SpeTrasCorrVarAum1
            End Get
        End Property

        Public ReadOnly Property X805_SpeTrasCorrVarAum2Column() As DataColumn
            Get
                Return dcX805_SpeTrasCorrVarAum2
            End Get
        End Property

        Public ReadOnly Property X805_SpeTrasCorrVarAum3Column() As DataColumn
            Get
                Return dcX805_SpeTrasCorrVarAum3
            End Get
        End Property

        Public ReadOnly Property X805_AmmMarchiAvvColumn() As DataColumn
            Get
                Return dcX805_AmmMarchiAvv
            End Get
        End Property

        Public ReadOnly Property X805_UtilFndRiscOnDedColumn() As DataColumn
            Get
                Return dcX805_UtilFndRiscOnDed
            End Get
        End Property

        Public ReadOnly Property X805_VarDimIASIFRSc1Column() As DataColumn
            Get
                Return dcX805_VarDimIASIFRSc1
            End Get
        End Property

        Public ReadOnly Property X805_VarDimIASIFRSColumn() As DataColumn
            Get
                Return dcX805_VarDimIASIFRS
            End Get
        End Property

        Public ReadOnly Property X805_Filler05Column() As DataColumn
            Get
                Return dcX805_Filler05
            End Get
        End Property

        Public ReadOnly Property X805_Imp2AltVarDimColumn() As DataColumn
            Get
                Return dcX805_Imp2AltVarDim
            End Get
        End Property

        Public ReadOnly Property X805_Imp3AltVarDimColumn() As DataColumn
            Get
                Return dcX805_Imp3AltVarDim
            End Get
        End Property

        Public ReadOnly Property X805_Imp4AltVarDimColumn() As DataColumn
            Get
                Return dcX805_Imp4AltVarDim
            End Get
        End Property

        Public ReadOnly Property X805_Imp6AltVarDimColumn() As DataColumn
            Get
                Return dcX805_Imp6AltVarDim
            End Get
        End Property

        Public ReadOnly Property X805_Imp7AltVarDimColumn() As DataColumn
            Get
                Return dcX805_Imp7AltVarDim
            End Get
        End Property

        Public ReadOnly Property X805_Imp8AltVarDimColumn() As DataColumn
            Get
                Return dcX805_Imp8AltVarDim
            End Get
        End Property

        Public ReadOnly Property X805_Imp9AltVarDimColumn() As DataColumn
            Get
                Return dcX805_Imp9AltVarDim
            End Get
        End Property

        Public ReadOnly Property X805_Imp10AltVarDimColumn() As DataColumn
            Get
                Return dcX805_Imp10AltVarDim
            End Get
        End Property

        Public ReadOnly Property X805_Imp11AltVarDimColumn() As DataColumn
            Get
                Return dcX805_Imp11AltVarDim
            End Get
        End Property

        Public ReadOnly Property X805_VarDivSuccColumn() As DataColumn
            Get
                Return dcX805_VarDivSucc
            End Get
        End Property

        Public ReadOnly Property X805_SpeTrasCorrVarDim1Column() As DataColumn
            Get
                Return dcX805_SpeTrasCorrVarDim1
            End Get
        End Property

        Public ReadOnly Property X805_SpeTrasCorrVarDim2Column() As DataColumn
            Get
                Return dcX805_SpeTrasCorrVarDim2
            End Get
        End Property

        Public ReadOnly Property X805_SpeTrasCorrVarDim3Column() As DataColumn
            Get
                Return dcX805_SpeTrasCorrVarDim3
            End Get
        End Property

        Public ReadOnly Property X805_ReddimpDetforfColumn() As DataColumn
            Get
                Return dcX805_ReddimpDetforf
            End Get
        End Property

        Public ReadOnly Property X805_RetCompAltSommeColumn() As DataColumn
            Get
                Return dcX805_RetCompAltSomme
            End Get
        End Property

        Public ReadOnly Property X805_IntPassiviColumn() As DataColumn
            Get
                Return dcX805_IntPassivi
            End Get
        End Property

        Public ReadOnly Property X805_CorrAgrM1Column() As DataColumn
            Get
                Return dcX805_CorrAgrM1
            End Get
        End Property

        Public ReadOnly Property X805_AcqxProdM1Column() As DataColumn
            Get
                Return dcX805_AcqxProdM1
            End Get
        End Property

        Public ReadOnly Property X805_CostiAttEsRettc1Column() As DataColumn
            Get
                Return dcX805_CostiAttEsRettc1
            End Get
        End Property

        Public ReadOnly Property X805_ValProdS1C2Column() As DataColumn
            Get
                Return dcX805_ValProdS1C2
            End Get
        End Property

        Public ReadOnly Property X805_ValProdS2C2Column() As DataColumn
            Get
                Return dcX805_ValProdS2C2
            End Get
        End Property

        Public ReadOnly Property X805_ValProdS3C2Column() As DataColumn
            Get
                Return dcX805_ValProdS3C2
            End Get
        End Property

        Public ReadOnly Property X805_ValProdS4C2Column() As DataColumn
            Get
                Return dcX805_ValProdS4C2
            End Get
        End Property

        Public ReadOnly Property X805_ValProdS4MIIC2Column() As DataColumn
            Get
                Return dcX805_ValProdS4MIIC2
            End Get
        End Property

        Public ReadOnly Property X805_ValProdS5C2Column() As DataColumn
            Get
                Return dcX805_ValProdS5C2
            End Get
        End Property

        Public ReadOnly Property X805_RipAnnoPrec1Column() As DataColumn
            Get
                Return dcX805_RipAnnoPrec1
            End Get
        End Property

        Public ReadOnly Property X805_CostiPrecBisColumn() As DataColumn
            Get
                Return dcX805_CostiPrecBis
            End Get
        End Property

        Public ReadOnly Property X805_CostiLavAssPrecColumn() As DataColumn
            Get
                Return dcX805_CostiLavAssPrec
            End Get
        End Property

        Public ReadOnly Property X805_RipAnnoPrec2Column() As DataColumn
            Get
                Return dcX805_RipAnnoPrec2
            End Get
        End Property

        Public ReadOnly Property X805_OneriFinPrecBisColumn() As DataColumn
            Get
                Return dcX805_OneriFinPrecBis
            End Get
        End Property

        Public ReadOnly Property X805_OneriFinPrecColumn() As DataColumn
            Get
                Return dcX805_OneriFinPrec
            End Get
        End Property

        Public ReadOnly Property X805_IS1c2Column() As DataColumn
            Get
                Return dcX805_IS1c2
            End Get
        End Property

        Public ReadOnly Property X805_IS11c1Column() As DataColumn
            Get
                Return dcX805_IS11c1
            End Get
        End Property

        Public ReadOnly Property X805_RipIS11c2Column() As DataColumn
            Get
                Return dcX805_RipIS11c2
            End Get
        End Property

        Public ReadOnly Property X805_IS11c2Column() As DataColumn
            Get
                Return dcX805_IS11c2
            End Get
        End Property

        Public ReadOnly Property X805_IS17DaContabColumn() As DataColumn
            Get
                Return dcX805_IS17DaContab
            End Get
        End Property

        Public ReadOnly Property X805_IS18DaContabColumn() As DataColumn
            Get
                Return dcX805_IS18DaContab
            End Get
        End Property

        Public ReadOnly Property X805_IS33OpzioneColumn() As DataColumn
            Get
                Return dcX805_IS33Opzione
            End Get
        End Property

        Public ReadOnly Property X805_IrapPerIresColumn() As DataColumn
            Get
                Return dcX805_IrapPerIres
            End Get
        End Property

        Public ReadOnly Property X805_ValProdEsclPatColumn() As DataColumn
            Get
                Return dcX805_ValProdEsclPat
            End Get
        End Property

        Public ReadOnly Property X805_PlusvEsclPatColumn() As DataColumn
            Get
                Return dcX805_PlusvEsclPat
            End Get
        End Property

        Public ReadOnly Property X805_PatentAgevPrecColumn() As DataColumn
            Get
                Return dcX805_PatentAgevPrec
            End Get
        End Property

        Public ReadOnly Property X805_AltVarAumAdStudiColumn() As DataColumn
            Get
                Return dcX805_AltVarAumAdStudi
            End Get
        End Property

        Public ReadOnly Property X805_Filler01Column() As DataColumn
            Get
                Return dcX805_Filler01
            End Get
        End Property

        Public ReadOnly Property X805_Filler02Column() As DataColumn
            Get
                Return dcX805_Filler02
            End Get
        End Property

        Public ReadOnly Property X805_Filler03Column() As DataColumn
            Get
                Return dcX805_Filler03
            End Get
        End Property

        Public ReadOnly Property X805_ValProdEsclDocColumn() As DataColumn
            Get
                Return dcX805_ValProdEsclDoc
            End Get
        End Property

        Public ReadOnly Property X805_PlusvEsclDocColumn() As DataColumn
            Get
                Return dcX805_PlusvEsclDoc
            End Get
        End Property

        Public ReadOnly Property X805_Imp15AltVarDimColumn() As DataColumn
            Get
                Return dcX805_Imp15AltVarDim
            End Get
        End Property

        Public ReadOnly Property X805_Imp16AltVarDimColumn() As DataColumn
            Get
                Return dcX805_Imp16AltVarDim
            End Get
        End Property

        Public ReadOnly Property X805_Filler04Column() As DataColumn
            Get
                Return dcX805_Filler04
            End Get
        End Property

        Public ReadOnly Property X805_DetasCOVIDColumn() As DataColumn
            Get
                Return dcX805_DetasCOVID
            End Get
        End Property

        Public ReadOnly Property X805_Imp14AltVarAumColumn() As DataColumn
            Get
                Return dcX805_Imp14AltVarAum
            End Get
        End Property

        Public ReadOnly Property X805_Imp19AltVarDimColumn() As DataColumn
            Get
                Return dcX805_Imp19AltVarDim
            End Get
        End Property

        Public ReadOnly Property X805_Filler06Column() As DataColumn
            Get
                Return dcX805_Filler06
            End Get
        End Property

        Public ReadOnly Property X805_RettCompensiColumn() As DataColumn
            Get
                Return dcX805_RettCompensi
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows marked Deleted until AcceptChanges removes them, so it
                ' can exceed the number of readable rows.
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As X805IPRow
            Get
                ' An out-of-range index throws IndexOutOfRangeException from the row collection.
                ' The cast holds because NewRowFromBuilder only ever creates X805IPRow.
                Return CType(Me.Rows(index), X805IPRow)
            End Get
        End Property


        Public Overrides Function Clone() As DataTable
            ' DataTable.Clone copies the schema without any rows.
            Dim cln As X805IPDataTable = CType(MyBase.Clone, X805IPDataTable)
            ' InitVars runs on the copy before it is returned, so the copy's column accessors are
            ' set up for the copy itself.
            cln.InitVars()
            Return cln
        End Function

        Public Function NewX805IPRow() As X805IPRow
            ' NewRow returns a detached row carrying the column defaults. It joins the table only
            ' when passed to AddX805IPRow.
            Return CType(Me.NewRow, X805IPRow)
        End Function

        Public Sub RemoveX805IPRow(ByVal row As X805IPRow)
            ' Rows.Remove drops the row at once instead of marking it Deleted. No pending delete
            ' remains for a later update to send.
            Me.Rows.Remove(row)
        End Sub

        Public Sub AddX805IPRow(ByVal row As X805IPRow)
            ' Rows.Add throws ArgumentException if the row already belongs to this table or to
            ' another one, so add only rows from NewX805IPRow that have not been added yet.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Enumeration yields every entry in Rows as Object, deleted rows included. Callers
            ' cast each entry to X805IPRow, and reading fields of a deleted one throws.
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' DataTable calls this for every row it creates, including NewRow and loaded rows.
            ' This is why the casts to X805IPRow elsewhere in the table hold.
            Return New X805IPRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' This tells DataTable which row type to use when it builds typed row arrays.
            Return GetType(X805IPRow)
        End Function


        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                ' ExtendedProperties is a Hashtable, so a missing key yields Nothing. CType turns
                ' Nothing into 0, which makes an absent property indistinguishable from a stored
                ' 0. A value that cannot convert to Integer throws InvalidCastException.
                Return CType(dc.ExtendedProperties!ExtTipoCampoOrg, Integer)
            End Get
        End Property


        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                ' The same conversion rule applies here: if the column carries no ExtLenCampoOrg,
                ' the result is 0.
                Return CType(dc.ExtendedProperties!ExtLenCampoOrg, Integer)
            End Get
        End Property


        Public ReadOnly Property ExtLenDec(ByVal dc As DataColumn) As Integer
            Get
                ' A missing ExtLenDec reads as 0.
                Return CType(dc.ExtendedProperties!ExtLenDec, Integer)
            End Get
        End Property


        Public ReadOnly Property ExtTipoValidita(ByVal dc As DataColumn) As Integer
            Get
                ' A missing ExtTipoValidita reads as 0, the same result as a stored 0.
                Return CType(dc.ExtendedProperties!ExtTipoValidita, Integer)
            End Get
        End Property

        Public ReadOnly Property RetLenTab() As Integer
            Get
                ' This is a fixed constant, not computed from the columns, so adding or removing
                ' columns does not change it.
                Return 1100
            End Get
        End Property


        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As DataColumn) As String
            Get
                ' A missing key returns Nothing rather than "", so callers comparing the result
                ' should allow for Nothing.
                Return CType(dc.ExtendedProperties!ExtDescrizioneOrg, String)
            End Get
        End Property

    End Class

    <DebuggerStepThrough()> _
    Partial Public Class X805IPRow
        Inherits DataRow

        ''' <summary>
        ''' Typed owner table, cached once per row so every property can reach bridator DataColumn
        ''' objects without casting Me.Table each time.
        ''' </summary>
        Private dtX805IP As X805IPDataTable

        ''' <summary>
        ''' Rows are created only through the table's NewRowFromBuilder. The constructor is Friend,
        ''' so code outside the assembly cannot build one directly.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast fails with InvalidCastException if the builder belongs to any table type
            ' other than X805IPDataTable.
            Me.dtX805IP = CType(Me.Table, X805IPDataTable)
        End Sub


        Public Property X805_DB7502024TCO() As String
            Get
                ' A null field holds DBNull, and casting DBNull to String throws
                ' InvalidCastException. The catch turns that into "", so callers never see DBNull
                ' from this getter. Other exceptions still reach the caller, for example reading a
                ' field of a row that has been deleted.
                Try

                    Return (CType(Me(Me.dtX805IP.X805_DB7502024TCOColumn), String))

                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX805IP.X805_DB7502024TCOColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_DB7502024TCOColumn) = Left(Value, 0)
                End If
            End Set
        End Property

        Public Property X805_FLAG() As String
            Get
                Try

                    Return (CType(Me(Me.dtX805IP.X805_FLAGColumn), String))

                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' Blank input clears the field to DBNull, which matches the getter reading DBNull
                ' back as "". Under VB string comparison Nothing also equals "", so assigning
                ' Nothing clears the field as well.
                If Value = "" Then
                    Me(Me.dtX805IP.X805_FLAGColumn) = System.Convert.DBNull
                Else
                    ' Left keeps at most one character and returns shorter strings unchanged, so
                    ' "AB" is stored as "A" and "A" stays "A".
                    Me(Me.dtX805IP.X805_FLAGColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X805_Chiave() As String
            Get
                Try

                    Return (CType(Me(Me.dtX805IP.X805_ChiaveColumn), String))

                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX805IP.X805_ChiaveColumn) = System.Convert.DBNull
                Else
                    ' Values are cut to two characters with no error, so "ABCDE" is stored as
                    ' "AB".
                    Me(Me.dtX805IP.X805_ChiaveColumn) = Left(Value, 2)
                End If
            End Set
        End Property

        Public Property X805_CodFis() As String
            Get
                Try

                    Return (CType(Me(Me.dtX805IP.X805_CodFisColumn), String))

                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX805IP.X805_CodFisColumn) = System.Convert.DBNull
                Else
                    ' Only the first 11 characters are kept, so a 16-character input silently
                    ' loses bridator last 5 characters.
                    Me(Me.dtX805IP.X805_CodFisColumn) = Left(Value, 11)
                End If
            End Set
        End Property

        Public Property X805_SubIns() As String
            Get
                Try

                    Return (CType(Me(Me.dtX805IP.X805_SubInsColumn), String))

                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX805IP.X805_SubInsColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SubInsColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X805_IniPer() As Date
            Get
                Try

                    ' DBNull cannot be cast to Date, so a null field falls through to the catch
                    ' below.
                    Return (CType(Me(Me.dtX805IP.X805_IniPerColumn), Date))

                Catch e As InvalidCastException
                    ' The zero-tick Date is the "no date" marker in both directions: the getter
                    ' returns it for null and the setter turns it back into null.
                    Return New Date(0)
                End Try
            End Get
            Set(ByVal Value As Date)
                ' The zero-tick Date can never be stored as a real value; writing it clears the
                ' column instead. Any other Date, however early, is stored as given.
                If Value = New Date(0) Then
                    Me(Me.dtX805IP.X805_IniPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_IniPerColumn) = Value
                End If
            End Set
        End Property

        Public Property X805_FinPer() As Date
            Get
                Try

                    Return (CType(Me(Me.dtX805IP.X805_FinPerColumn), Date))

                Catch e As InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set(ByVal Value As Date)
                If Value = New Date(0) Then
                    Me(Me.dtX805IP.X805_FinPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_FinPerColumn) = Value
                End If
            End Set
        End Property

        Public Property X805_Simulazione() As Boolean
            Get
                Try

                    Return (CType(Me(Me.dtX805IP.X805_SimulazioneColumn), Boolean))

                Catch e As InvalidCastException
                    ' A null field reads as False, so a stored null and an unset flag look the
                    ' same to callers.
                    Return False
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' Writing False stores DBNull rather than False, so this column only ever holds
                ' True or null. A row filter or expression testing for False therefore matches no
                ' rows, because comparisons with null never succeed.
                If Value = False Then
                    Me(Me.dtX805IP.X805_SimulazioneColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SimulazioneColumn) = Value
                End If
            End Set
        End Property

        Public Property X805_TipoDich() As String
            Get
                Try

                    Return (CType(Me(Me.dtX805IP.X805_TipoDichColumn), String))

                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If Value = "" Then
                    Me(Me.dtX805IP.X805_TipoDichColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_TipoDichColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X805_FlagNoRe() As Boolean
            Get
                Try

                    Return (CType(Me(Me.dtX805IP.X805_FlagNoReColumn), Boolean))

                Catch e As InvalidCastException
                    Return False
                End Try
            End Get
            Set(ByVal Value As Boolean)
                If Value = False Then
                    Me(Me.dtX805IP.X805_FlagNoReColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_FlagNoReColumn) = Value
                End If
            End Set
        End Property

        Public Property X805_Semplif() As Boolean
            Get
                Try

                    Return (CType(Me(Me.dtX805IP.X805_SemplifColumn), Boolean))

                Catch e As InvalidCastException
                    Return False
                End Try
            End Get
            Set(ByVal Value As Boolean)
                If Value = False Then
                    Me(Me.dtX805IP.X805_SemplifColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_SemplifColumn) = Value
                End If
            End Set
        End Property

        Public Property X805_Ricart85Man() As Decimal
            Get
                Try

                    Return (CType(Me(Me.dtX805IP.X805_Ricart85ManColumn), Decimal))

                Catch e As InvalidCastException
                    ' A null field reads as 0.
                    Return 0
                End Try
            End Get
            Set(ByVal Value As Decimal)
                ' Decimal equality ignores scale, so 0.00 also equals 0 here and is stored as
                ' DBNull. A genuine zero amount and an empty field read back identically.
                If Value = 0 Then
                    Me(Me.dtX805IP.X805_Ricart85ManColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Ricart85ManColumn) = Value
                End If
            End Set
        End Property

    End Class

End Class
End Namespace
