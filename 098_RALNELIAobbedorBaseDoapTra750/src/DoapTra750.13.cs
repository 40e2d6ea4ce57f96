using System.Data;

using RALNELIA.Framework.CS.Base.Serv_Utility_v3;

using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_Utility;

using Bridator.obbedor.Base.Serv_Persistenza;
using RALNELIA.obbedor.Base.Serv_PerSysTracont;

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {
        /// <summary>
        /// Copies one temporary transfer row into the 750_040 section row, loading the existing row
        /// or creating a new one. A closed section is left untouched and only raises the closed
        /// flag. The row is added and saved only when both bridator AreaUpd and the write flag are set.
        /// </summary>
        private void _QuaIQ(DataRow dr)
        {
            dsTmpTraSP.X805IPRow dr750_805 = (dsTmpTraSP.X805IPRow)dr;
            dsTmpTraSP.X805IPDataTable dt750_805 = _dsTmpTraSP.X805IP;

            Conditions cond750_040;
            string sWhere750_040;
            ds750_040 ds750_040 = new ds750_040();
            ds750_040._750_040DataTable acq750_040 = ds750_040._750_040;
            _PrepareCondition(ds750_040._750_040.TableName, out cond750_040, out sWhere750_040);
            ds750_040 = (ds750_040)_objDsContanier.Load(ds750_040, ds750_040._750_040.TableName, cond750_040, sWhere750_040, out DataRow[] drFound750_040, true);
            ds750_040._750_040Row dr750_040;
            // When no row is found, a new row with the database defaults is created; it stays
            // detached until added below.
            if (drFound750_040 == null || drFound750_040.Length == 0) // NON TROVA NESSUN RECORD, CREO NUOVO RECORD INIZIALIZZATO CON I VALORI DI DEFAULT DEL DB
                dr750_040 = _RetNewRigoIrap(ds750_040);
            else
                dr750_040 = (ds750_040._750_040Row)drFound750_040[0];

            // A closed section gets flag 15 (8 + 4 + 2 + 1), marking the dependent sections closed
            // as well. No field is changed.
            if (dr750_040.QuadroChiuso == "X")  // SE QUADRO CHIUSO
                _intFlagQuadroChiuso = 15; // IMPOSTO 15 ( 8 + 4 + 2 + 1 ) XCHE' CHIUSO QI C P S V
            else
            {
                // forzature dr750_040
                dr750_040.Semplif = Tracont.OkBarr(dr750_805.X805_Semplif);
                // EVENTO PER CHIUSURA QUADRO 
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { dr750_040 });
                // The handler is attached and the shadow taken before any field is assigned, so
                // every later change is tracked and can be rolled back by RestoreShadow.
                _objTrasferimentiEventHandler.ColorId.CreateShadow();
                // Fields wrapped in _CheckValNeg are passed through the negative-value check
                // together with their column. The other fields copy signed values unchecked.
                dr750_040.Ricart85Man = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_Ricart85Man, dt750_805.X805_Ricart85ManColumn).ToString());
                dr750_040.VarRimFinIRAP = Calcoli.ValLong(dr750_805.X805_VarRimFinIRAP.ToString());
                dr750_040.CostMatPrimeIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_CostMatPrimeIRAP, dt750_805.X805_CostMatPrimeIRAPColumn).ToString());
                // From here on, assignments between SuspendHandler true and false do not fire the
                // per-field handlers. Fields outside these windows do fire them, so moving a field
                // across a toggle changes what gets recalculated.
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr750_040.SpeTrasCorrIRAP1 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrIRAP1.ToString());
                dr750_040.SpeTrasCorrIRAP2 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrIRAP2.ToString());
                dr750_040.SpeTrasCorrIRAP3 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrIRAP3.ToString());
                dr750_040.ContrErLegge2Cont = Calcoli.ValLong(dr750_805.X805_ContrErLegge2Cont.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr750_040.CanLocBeniStruIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_CanLocBeniStruIRAP, dt750_805.X805_CanLocBeniStruIRAPColumn).ToString());
                dr750_040.DetasCOVID = Calcoli.ValLong(dr750_805.X805_DetasCOVID.ToString());
                // ContrErLegge2Cont is assigned a second time here, this time with handlers
                // active; the earlier assignment inside the suspended block did not trigger them.
                dr750_040.ContrErLegge2Cont = Calcoli.ValLong(dr750_805.X805_ContrErLegge2Cont.ToString());
                dr750_040.ContrErLegge2Aum = Calcoli.ValLong(dr750_805.X805_ContrErLegge2Aum.ToString());
                dr750_040.ContrErLegge2Dim = Calcoli.ValLong(dr750_805.X805_ContrErLegge2Dim.ToString());
                dr750_040.CostiServizi2Cont = Calcoli.ValLong(dr750_805.X805_CostiServizi2Cont.ToString());
                dr750_040.CostiServizi2Aum = Calcoli.ValLong(dr750_805.X805_CostiServizi2Aum.ToString());
                dr750_040.CostiServizi3Dim = Calcoli.ValLong(dr750_805.X805_CostiServizi3Dim.ToString());
                dr750_040.AmmoMatCon = Calcoli.ValLong(dr750_805.X805_AmmoMatCon.ToString());
                dr750_040.AmmoMatAltreAum = Calcoli.ValLong(dr750_805.X805_AmmoMatAltreAum.ToString());
                dr750_040.AmmoMatAltreDim = Calcoli.ValLong(dr750_805.X805_AmmoMatAltreDim.ToString());
                dr750_040.AmmoImmCon = Calcoli.ValLong(dr750_805.X805_AmmoImmCon.ToString());
                dr750_040.AmmoImmAltreAum = Calcoli.ValLong(dr750_805.X805_AmmoImmAltreAum.ToString());
                dr750_040.AmmoImmAltreDim = Calcoli.ValLong(dr750_805.X805_AmmoImmAltreDim.ToString());
                dr750_040.RicvprestIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_RicvprestIRAP, dt750_805.X805_RicvprestIRAPColumn).ToString());
                dr750_040.VarRimLavIRAP = Calcoli.ValLong(dr750_805.X805_VarRimLavIRAP.ToString());
                dr750_040.VarCorsoLavIRAP = Calcoli.ValLong(dr750_805.X805_VarCorsoLavIRAP.ToString());
                dr750_040.IncrImmLavintIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_IncrImmLavintIRAP, dt750_805.X805_IncrImmLavintIRAPColumn).ToString());
                dr750_040.AltriRicProvIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_AltriRicProvIRAP, dt750_805.X805_AltriRicProvIRAPColumn).ToString());
                dr750_040.IntAProvAssIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_IntAProvAssIRAP, dt750_805.X805_IntAProvAssIRAPColumn).ToString());
                dr750_040.CostMatPrimeIndIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_CostMatPrimeIndIRAP, dt750_805.X805_CostMatPrimeIndIRAPColumn).ToString());
                dr750_040.CostiServiziIndIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_CostiServiziIndIRAP, dt750_805.X805_CostiServiziIndIRAPColumn).ToString());
                dr750_040.CosBeniTerziIndIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_CosBeniTerziIndIRAP, dt750_805.X805_CosBeniTerziIndIRAPColumn).ToString());
                dr750_040.AmmImmImmIndIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_AmmImmImmIndIRAP, dt750_805.X805_AmmImmImmIndIRAPColumn).ToString());
                dr750_040.AmmImmMatIndIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_AmmImmMatIndIRAP, dt750_805.X805_AmmImmMatIndIRAPColumn).ToString());
                dr750_040.VarMatPriIndIRAP = Calcoli.ValLong(dr750_805.X805_VarMatPriIndIRAP.ToString());
                dr750_040.OneriDivGestIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_OneriDivGestIRAP, dt750_805.X805_OneriDivGestIRAPColumn).ToString());
                dr750_040.IntPOnIRAP = Calcoli.ValLong(_CheckValNeg(dr750_805.X805_IntPOnIRAP, dt750_805.X805_IntPOnIRAPColumn).ToString());
                dr750_040.Costiart11c1lB = Calcoli.ValLong(dr750_805.X805_Costiart11c1lB.ToString());
                dr750_040.QuotaIntLeas = Calcoli.ValLong(dr750_805.X805_QuotaIntLeas.ToString());
                dr750_040.SvalPerdCrediti = Calcoli.ValLong(dr750_805.X805_SvalPerdCrediti.ToString());
                dr750_040.ICI = Calcoli.ValLong(dr750_805.X805_ICI.ToString());
                dr750_040.AmmIndMarAvv = Calcoli.ValLong(dr750_805.X805_AmmIndMarAvv.ToString());
                dr750_040.InteressiPassInd = Calcoli.ValLong(dr750_805.X805_InteressiPassInd.ToString());
                dr750_040.VarAumIASIFRSc1 = Calcoli.ValLong(dr750_805.X805_VarAumIASIFRSc1.ToString());
                dr750_040.VarAumIASIFRS = Calcoli.ValLong(dr750_805.X805_VarAumIASIFRS.ToString());
                dr750_040.Ded99AumDiv = Calcoli.ValLong(dr750_805.X805_Ded99AumDiv.ToString());
                dr750_040.Imp1AltVarAum = Calcoli.ValLong(dr750_805.X805_Imp1AltVarAum.ToString());
                dr750_040.AltVarAumAdStudi = Calcoli.ValLong(dr750_805.X805_AltVarAumAdStudi.ToString());
                dr750_040.Imp4AltVarAum = Calcoli.ValLong(dr750_805.X805_Imp4AltVarAum.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr750_040.Imp5AltVarAum = Calcoli.ValLong(dr750_805.X805_Imp5AltVarAum.ToString());
                dr750_040.Imp6AltVarAum = Calcoli.ValLong(dr750_805.X805_Imp6AltVarAum.ToString());
                dr750_040.Imp11AltVarAum = Calcoli.ValLong(dr750_805.X805_Imp11AltVarAum.ToString());
                dr750_040.SpeTrasCorrVarAum1 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrVarAum1.ToString());
                dr750_040.SpeTrasCorrVarAum2 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrVarAum2.ToString());
                dr750_040.SpeTrasCorrVarAum3 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrVarAum3.ToString());
                dr750_040.AmmMarchiAvv = Calcoli.ValLong(dr750_805.X805_AmmMarchiAvv.ToString());
                dr750_040.UtilFndRiscOnDed = Calcoli.ValLong(dr750_805.X805_UtilFndRiscOnDed.ToString());
                dr750_040.VarDimIASIFRSc1 = Calcoli.ValLong(dr750_805.X805_VarDimIASIFRSc1.ToString());
                dr750_040.VarDimIASIFRS = Calcoli.ValLong(dr750_805.X805_VarDimIASIFRS.ToString());
                dr750_040.Imp2AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp2AltVarDim.ToString());
                dr750_040.Imp4AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp4AltVarDim.ToString());
                dr750_040.Imp6AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp6AltVarDim.ToString());
                dr750_040.Imp7AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp7AltVarDim.ToString());
                dr750_040.Imp8AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp8AltVarDim.ToString());
                dr750_040.Imp9AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp9AltVarDim.ToString());
                dr750_040.Imp10AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp10AltVarDim.ToString());
                dr750_040.Imp11AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp11AltVarDim.ToString());
                dr750_040.SpeTrasCorrVarDim1 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrVarDim1.ToString());
                dr750_040.SpeTrasCorrVarDim2 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrVarDim2.ToString());
                dr750_040.SpeTrasCorrVarDim3 = Calcoli.ValLong(dr750_805.X805_SpeTrasCorrVarDim3.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr750_040.Imp14AltVarAum = Calcoli.ValLong(dr750_805.X805_Imp14AltVarAum.ToString());
                dr750_040.Imp3AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp3AltVarDim.ToString());
                dr750_040.Imp15AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp15AltVarDim.ToString());
                dr750_040.Imp16AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp16AltVarDim.ToString());
                dr750_040.Imp19AltVarDim = Calcoli.ValLong(dr750_805.X805_Imp19AltVarDim.ToString());
                dr750_040.VarDivSucc = Calcoli.ValLong(dr750_805.X805_VarDivSucc.ToString());
                dr750_040.ReddimpDetforf = Calcoli.ValLong(dr750_805.X805_ReddimpDetforf.ToString());
                dr750_040.RetCompAltSomme = Calcoli.ValLong(dr750_805.X805_RetCompAltSomme.ToString());
                dr750_040.IntPassivi = Calcoli.ValLong(dr750_805.X805_IntPassivi.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr750_040.CorrAgrM1 = Calcoli.ValLong(dr750_805.X805_CorrAgrM1.ToString());
                dr750_040.AcqxProdM1 = Calcoli.ValLong(dr750_805.X805_AcqxProdM1.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr750_040.CostiAttEsRettc1 = Calcoli.ValLong(dr750_805.X805_CostiAttEsRettc1.ToString());
                dr750_040.RettCompensi = Calcoli.ValLong(dr750_805.X805_RettCompensi.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr750_040.ValProdS1C2 = Calcoli.ValLong(dr750_805.X805_ValProdS1C2.ToString());
                dr750_040.ValProdS2C2 = Calcoli.ValLong(dr750_805.X805_ValProdS2C2.ToString());
                dr750_040.ValProdS3C2 = Calcoli.ValLong(dr750_805.X805_ValProdS3C2.ToString());
                dr750_040.ValProdS4C2 = Calcoli.ValLong(dr750_805.X805_ValProdS4C2.ToString());
                dr750_040.ValProdS4MIIC2 = Calcoli.ValLong(dr750_805.X805_ValProdS4MIIC2.ToString());
                dr750_040.ValProdS5C2 = Calcoli.ValLong(dr750_805.X805_ValProdS5C2.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr750_040.OneriFinPrec = Calcoli.ValLong(dr750_805.X805_OneriFinPrec.ToString());
                dr750_040.CostiLavAssPrec = Calcoli.ValLong(dr750_805.X805_CostiLavAssPrec.ToString());
                // Detached means the row was just created and never added to a table, so these
                // carry-over fields are filled on a fresh row or when the source marks the value
                // as carried over. On an existing row without that mark the stored value is kept.
                if (dr750_040.RowState == DataRowState.Detached || dr750_805.X805_RipAnnoPrec1)
                    if (!_bolFlagConversione || _bolFlagConvDaFileTelem)   // se non sono in conversione digitare tutti i campi, se sono in conversione digitare solo i campi provenienti dal telem
                        dr750_040.CostiPrecBis = Calcoli.ValLong(dr750_805.X805_CostiPrecBis.ToString());
                if (dr750_040.RowState == DataRowState.Detached || dr750_805.X805_RipAnnoPrec2)
                    if (!_bolFlagConversione || _bolFlagConvDaFileTelem) // se non sono in conversione digitare tutti i campi, se sono in conversione digitare solo i campi provenienti dal telem
                        dr750_040.OneriFinPrecBis = Calcoli.ValLong(dr750_805.X805_OneriFinPrecBis.ToString());
                // IS1c2 is transferred only when the payroll checklist is not marked "X".
                if (_drQuadriCompilati750.ChkLst_PagheYes != "X")
                {
                    if (dr750_805.X805_IS1c2 != 0)
                    {
                        dr750_040.IS1c2 = Calcoli.ValLong(dr750_805.X805_IS1c2.ToString());
                        // RipContrAssi must be 2 whenever IS1c2 is filled from the source; the
                        // section's transfer event uses it to recalculate the tax, and without it
                        // no recalculation happens.
                        dr750_040.RipContrAssi = 2; // bisogna settare la ripartizione se no l'irap non viene calcolata (vedere evento su trasferimento 040 per il ricalcolo irap) (bug 20150903_001)
                    }
                    else
                    {
                        // A zero source value overwrites IS1c2 only when the split is already 2.
                        // Otherwise a manually entered IS1c2 survives a transfer that carries
                        // zero.
                        if (dr750_040.RipContrAssi == 2)
                            dr750_040.IS1c2 = Calcoli.ValLong(dr750_805.X805_IS1c2.ToString());
                    }
                }
                // The handlers stay suspended until after the FlagNoRe reset, so the values
                // written here are not zeroed by them.
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;   //sospesi handler che avrebbero azzerato valori appena calcolati
                dr750_040.IS11c1 = Calcoli.ValLong(dr750_805.X805_IS11c1.ToString());
                if (dr750_040.RowState == DataRowState.Detached || dr750_805.X805_RipIS11c2)
                    dr750_040.IS11c2 = Calcoli.ValLong(dr750_805.X805_IS11c2.ToString());
                dr750_040.IS17DaContab = Calcoli.ValLong(dr750_805.X805_IS17DaContab.ToString());
                dr750_040.IS18DaContab = Calcoli.ValLong(dr750_805.X805_IS18DaContab.ToString());
                // The option is taken from the source only on a newly created row. An existing row
                // keeps bridator own choice.
                if (dr750_040.RowState == DataRowState.Detached)
                    dr750_040.IS33Opzione = Tracont.OkBarr(dr750_805.X805_IS33Opzione);
                dr750_040.IrapPerIres = Tracont.OkBarr(dr750_805.X805_IrapPerIres);
                dr750_040.ValProdEsclPat = Calcoli.ValLong(dr750_805.X805_ValProdEsclPat.ToString());
                dr750_040.ValProdEsclDoc = Calcoli.ValLong(dr750_805.X805_ValProdEsclDoc.ToString());
                dr750_040.PlusvEsclPat = Calcoli.ValLong(dr750_805.X805_PlusvEsclPat.ToString());
                dr750_040.PatentAgevPrec = Calcoli.ValLong(dr750_805.X805_PatentAgevPrec.ToString());
                // When FlagNoRe is "X" the professional-fee fields are cleared while handlers are
                // suspended, so the zeros are not recalculated away.
                if (dr750_040.FlagNoRe == "X") // azzera comp. profess per caso " NO RE "
                {
                    dr750_040.CompProfArtc1 = 0;
                    dr750_040.CostiAttEsRE = 0;
                }
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr750_040.PlusvEsclDoc = Calcoli.ValLong(dr750_805.X805_PlusvEsclDoc.ToString());
                if (dr750_040.AreaUpd && _bolWriteQuaIrap)
                {
                    // TipoIns 2 marks the row as inserted by the conversion.
                    dr750_040.TipoIns = 2;  //indica che il record è stato inserito dalla conversione
                    // A new row is added to the table only now, and only when writing is enabled.
                    // Otherwise it never joins the DataSet.
                    if (dr750_040.RowState == DataRowState.Detached)
                        ds750_040._750_040.Add_750_040Row(dr750_040);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr750_040.ForzaQuadro, ds750_040);
                    _drQuadriCompilati750.RichIrap = "X";
                    _drQuadriCompilati750.Ricalcola750 = "X";
                    _shrmTipoDich_Irap = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                // This runs on every open-section transfer, whether or not the section was
                // written.
                _WriteDataChkListContab();
                // When the section is not to be written, the row's modifications are rejected.
                // Otherwise the pending changes would be written back to the remote store anyway.
                if (!_bolWriteQuaIrap && dr750_040.RowState == DataRowState.Modified) // se non devo scrivere il quadro devo annullare le modifiche fatte altrimenti viene riscritto su dll remoto
                {
                    dr750_040.RejectChanges();
                }
                // ripristino i valori calcolati / calcolabili
                if (!_bolWriteQuaIrap)
                    _objTrasferimentiEventHandler.ColorId.RestoreShadow();
                // The shadow is closed and the handler removed on both paths, so the next transfer
                // starts with no handler still bound to this row.
                _objTrasferimentiEventHandler.ColorId.CloseShadow();
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { dr750_040 });
            }
        }
    }
}
