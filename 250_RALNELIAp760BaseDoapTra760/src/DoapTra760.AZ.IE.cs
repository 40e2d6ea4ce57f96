/*
 * Transfers the values of one X808IQEnti staging row into the 760_040 record. It loads the stored
 * record, or makes a new one when none is found. If that record is marked closed, nothing is
 * copied and only a flag is set. Otherwise the record is wrapped by the ColorId handler and its
 * shadow while the fields are copied, some of them under rules for carry-over, conversion and
 * payroll. The changes are kept, or rolled back when writing is off, and the handler is always
 * detached at the end of that branch.
 */
using System.Data;
using System.Windows.Forms;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_NLog;
using RALNELIA.Framework.CS.Base.Serv_Utility;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.p760.Base.Serv_Persistenza;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
/// <summary>
/// Takes a row that must be a dsTmpTraSC.X808IQEntiRow, since it is cast without a check; the cast
/// throws on any other row type.
/// </summary>
private void _QuaIE(DataRow dr, string strBil)
        {
            dsTmpTraSC.X808IQEntiRow drR = (dsTmpTraSC.X808IQEntiRow)dr;
            // The staging table is used only for its column objects, which are passed to
            // _CheckValNeg next to the matching values.
            dsTmpTraSC.X808IQEntiDataTable tblX808 = _dsTmpTraSC.X808IQEnti;
            Conditions cond;
            string sort;

            ds760_040 d040 = new ds760_040();
            DataRow[] rows;

            // Builds the filter and sort for the 760_040 table. Load then returns the refreshed
            // dataset and hands back the matching rows through rows.
            _PrepareCondition(d040._760_040.TableName, out cond, out sort);
            d040 = (ds760_040)_objDsContanier.Load(d040, d040._760_040.TableName, cond, sort, out rows, true);
            ds760_040._760_040Row r40;

            // A null or empty result means no stored record exists. A fresh row is built instead;
            // it stays Detached until it is added to the table further down.
            if (rows == null || rows.Length == 0)
                r40 = _RetNewRigoIrap(d040);
            else
                r40 = (ds760_040._760_040Row)rows[0];

            // A record whose QuadroChiuso is "X" is left untouched. Only _intFlagQuadroChiuso is
            // set to 19, and none of the handler setup or checklist writes below run.
            if (r40.QuadroChiuso == "X")
            {
                _intFlagQuadroChiuso = 19;
            }
            else
            {
                // The handler is attached and a shadow is created before any field changes.
                // RestoreShadow and CloseShadow near the end depend on that shadow existing.
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(r40);
                _objTrasferimentiEventHandler.ColorId.CreateShadow();
                r40.TipoIns = 2;

                r40.Retrperdip = drR.X808_Retrperdip.ToString().ValLong();
                r40.ReddAssLavDip = drR.X808_ReddAssLavDip.ToString().ValLong();
                r40.ReddLavAutExArt67 = drR.X808_ReddLavAutExArt67.ToString().ValLong();
                r40.Semplif = Tracont.OkBarr(drR.X808_BarrSempl);
                // These cost and revenue fields pass through _CheckValNeg along with their staging
                // column before conversion. The other fields are converted directly via ToString
                // and ValLong.
                r40.RicvprestIRAP = Calcoli.ValLong(_CheckValNeg(drR.X808_RicvprestIRAP, tblX808.X808_RicvprestIRAPColumn).ToString());
                r40.VarRimLavIRAP = drR.X808_VarRimLavIRAP.ToString().ValLong();
                r40.VarCorsoLavIRAP = drR.X808_VarCorsoLavIRAP.ToString().ValLong();
                r40.IncrImmLavintIRAP = Calcoli.ValLong(_CheckValNeg(drR.X808_IncrImmLavintIRAP, tblX808.X808_IncrImmLavintIRAPColumn).ToString());
                r40.CostMatPrimeIndIRAP = Calcoli.ValLong(_CheckValNeg(drR.X808_CostMatPrimeIndIRAP, tblX808.X808_CostMatPrimeIndIRAPColumn).ToString());
                r40.CosBeniTerziIndIRAP = Calcoli.ValLong(_CheckValNeg(drR.X808_CosBeniTerziIndIRAP, tblX808.X808_CosBeniTerziIndIRAPColumn).ToString());
                r40.AmmImmImmIndIRAP = Calcoli.ValLong(_CheckValNeg(drR.X808_AmmImmImmIndIRAP, tblX808.X808_AmmImmImmIndIRAPColumn).ToString());
                r40.AmmImmMatIndIRAP = Calcoli.ValLong(_CheckValNeg(drR.X808_AmmImmMatIndIRAP, tblX808.X808_AmmImmMatIndIRAPColumn).ToString());
                r40.VarMatPriIndIRAP = drR.X808_VarMatPriIndIRAP.ToString().ValLong();
                r40.OneriDivGestIRAP = Calcoli.ValLong(_CheckValNeg(drR.X808_OneriDivGestIRAP, tblX808.X808_OneriDivGestIRAPColumn).ToString());
                r40.AltriceProvCont = drR.X808_AltriceProvCont.ToString().ValLong();
                r40.CosServCont = drR.X808_CosServCont.ToString().ValLong();

                // The four increase and decrease amounts are copied only when the simplified box
                // is set in the source. Otherwise the values already in the record are kept.
                if (drR.X808_BarrSempl)
                {
                    r40.AlRicContAum = drR.X808_AlRicContAum.ToString().ValLong();
                    r40.AlRicContDim = drR.X808_AlRicContDim.ToString().ValLong();
                    r40.CosServAum = drR.X808_CosServAum.ToString().ValLong();
                    r40.CosServDim = drR.X808_CosServDim.ToString().ValLong();

                }
                r40.Costiart11c1lB = drR.X808_Costiart11c1lB.ToString().ValLong();
                r40.QuotaIntLeas = drR.X808_QuotaIntLeas.ToString().ValLong();
                r40.SvalPerdCrediti = drR.X808_SvalPerdCrediti.ToString().ValLong();
                r40.ICI = drR.X808_ICI.ToString().ValLong();
                r40.AmmIndMarAvv = drR.X808_AmmIndMarAvv.ToString().ValLong();
                r40.Imp1AltVarAum = drR.X808_Imp1AltVarAum.ToString().ValLong();
                r40.AltVarAumAdStudi = drR.X808_AltVarAumAdStudi.ToString().ValLong();
                r40.Imp4AltVarAum = drR.X808_Imp4AltVarAum.ToString().ValLong();
                r40.Imp5AltVarAum = drR.X808_Imp5AltVarAum.ToString().ValLong();
                r40.Imp12AltVarAum = drR.X808_Imp12AltVarAum.ToString().ValLong();
                r40.Imp13AltVarAum = drR.X808_Imp13AltVarAum.ToString().ValLong();
                r40.Imp14AltVarAum = drR.X808_Imp14AltVarAum.ToString().ValLong();
                r40.Imp3AltVarDim = drR.X808_Imp3AltVarDim.ToString().ValLong();
                r40.Imp14AltVarDim = drR.X808_Imp14AltVarDim.ToString().ValLong();
                r40.Imp15AltVarDim = drR.X808_Imp15AltVarDim.ToString().ValLong();
                r40.Imp16AltVarDim = drR.X808_Imp16AltVarDim.ToString().ValLong();
                r40.Imp17AltVarDim = drR.X808_Imp17AltVarDim.ToString().ValLong();
                r40.Imp18AltVarDim = drR.X808_Imp18AltVarDim.ToString().ValLong();
                r40.Imp19AltVarDim = drR.X808_Imp19AltVarDim.ToString().ValLong();
                r40.VarDivSucc = drR.X808_VarDivSucc.ToString().ValLong();
                r40.IE34DaCont = drR.X808_IE34DaCont.ToString().ValLong();
                r40.RetCompAltSomme = drR.X808_RetCompAltSomme.ToString().ValLong();
                r40.IntPassivi = drR.X808_IntPassivi.ToString().ValLong();
                r40.RettCompensi = drR.X808_RettCompensi.ToString().ValLong();
                r40.CostiAttEsRettc1 = drR.X808_CostiAttEsRettc1.ToString().ValLong();
                r40.DeduzRicercatori = drR.X808_DeduzRicercatori.ToString().ValLong();
                // The assignments between here and the SuspendHandler reset below are made while
                // the ColorId handler is suspended. The fields before and after still go through
                // it.
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                r40.Imp6AltVarAum = drR.X808_Imp6AltVarAum.ToString().ValLong();
                r40.Imp11AltVarAum = drR.X808_Imp11AltVarAum.ToString().ValLong();
                r40.AltVarAumDivSucc = drR.X808_AltVarAumDivSucc.ToString().ValLong();
                r40.UtilFndRiscOnDed = drR.X808_UtilFndRiscOnDed.ToString().ValLong();
                r40.Imp2AltVarDim = drR.X808_Imp2AltVarDim.ToString().ValLong();
                r40.Imp4AltVarDim = drR.X808_Imp4AltVarDim.ToString().ValLong();
                r40.Imp5AltVarDim = drR.X808_Imp5AltVarDim.ToString().ValLong();
                r40.Imp6AltVarDim = drR.X808_Imp6AltVarDim.ToString().ValLong();
                r40.Imp7AltVarDim = drR.X808_Imp7AltVarDim.ToString().ValLong();
                r40.Imp8AltVarDim = drR.X808_Imp8AltVarDim.ToString().ValLong();
                r40.Imp9AltVarDim = drR.X808_Imp9AltVarDim.ToString().ValLong();
                r40.Imp10AltVarDim = drR.X808_Imp10AltVarDim.ToString().ValLong();
                r40.Imp11AltVarDim = drR.X808_Imp11AltVarDim.ToString().ValLong();
                r40.CorrAgrM1 = drR.X808_CorrAgrM1.ToString().ValLong();
                r40.AcqxProdM1 = drR.X808_AcqxProdM1.ToString().ValLong();
                r40.IS11c1 = drR.X808_IS11c1.ToString().ValLong();

                // IS11c2 is overwritten for a new record, or when the source does not flag it as
                // carried over. For a stored record whose source has X808_RipIS11c2 set, the
                // stored value stays.
                if (r40.RowState == DataRowState.Detached || !drR.X808_RipIS11c2)
                {
                    r40.IS11c2 = drR.X808_IS11c2.ToString().ValLong();
                }

                r40.IS17DaContab = drR.X808_IS17DaContab.ToString().ValLong();
                r40.IS18DaContab = drR.X808_IS18DaContab.ToString().ValLong();
                r40.ValProdEsclPat = drR.X808_ValProdEsclPat.ToString().ValLong();
                r40.PlusvEsclPat = drR.X808_PlusvEsclPat.ToString().ValLong();
                r40.PatentAgevPrec = drR.X808_PatentAgevPrec.ToString().ValLong();
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                // Runs only when the payroll checklist flag is not "X". A nonzero source IS1c2 is
                // copied and marks RipContrAssi as 2. A zero source clears IS1c2 only if
                // RipContrAssi is already 2. Example: source 0 with stored RipContrAssi 2
                // overwrites the stored amount with the source's zero; source 0 with RipContrAssi
                // 1 leaves it alone.
                if (_drQuadriCompilati760.ChkLst_PagheYes != "X")
                {
                    if (drR.X808_IS1c2 != 0)
                    {
                        r40.IS1c2 = drR.X808_IS1c2.ToString().ValLong();
                        r40.RipContrAssi = 2;
                    }
                    else
                    {
                        if (r40.RipContrAssi == 2) r40.IS1c2 = drR.X808_IS1c2.ToString().ValLong();
                    }
                }

                r40.OneriFinPrec = drR.X808_OneriFinPrec.ToString().ValLong();
                r40.CostiLavAssPrec = drR.X808_CostiLavAssPrec.ToString().ValLong();
                // Unlike IS11c2, these prior-year amounts are copied when the carry-over flag is
                // set, or when the record is new. Even then a conversion run (_bolFlagConversione)
                // skips them unless it comes from a telematic file (_bolFlagConvDaFileTelem).
                if (r40.RowState == DataRowState.Detached || drR.X808_RipAnnoPrec1)
                {
                    if (!_bolFlagConversione || _bolFlagConvDaFileTelem) r40.CostiPrecBis = drR.X808_CostiPrecBis.ToString().ValLong();
                }
                if (r40.RowState == DataRowState.Detached || drR.X808_RipAnnoPrec2)
                {
                    if (!_bolFlagConversione || _bolFlagConvDaFileTelem) r40.OneriFinPrecBis = drR.X808_OneriFinPrecBis.ToString().ValLong();
                }

                r40.ValProdEsclDoc = drR.X808_ValProdEsclDoc.ToString().ValLong();
                r40.PlusvEsclDoc = drR.X808_PlusvEsclDoc.ToString().ValLong();

                // The record is saved only when AreaUpd holds and IRAP writing is enabled. Only
                // then is a new row added to the table, the forced-quadro check run, the quadro
                // marked as filled and for recalculation, and the IRAP declaration type copied
                // from the current one.
                if (r40.AreaUpd && _bolWriteQuaIrap)
                {
                    if (r40.RowState == DataRowState.Detached) d040._760_040.Add_760_040Row(r40);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(r40.ForzaQuadro, d040);
                    _drQuadriCompilati760.E_RichIE = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich_Irap = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                // Called on every non-closed path, whether or not the record itself was written.
                _WriteDataChkListContab();
                // With writing disabled, a stored row that was changed is reverted and the shadow
                // restored. A new row is never added to the table in that case, so it is simply
                // dropped.
                if (!_bolWriteQuaIrap && r40.RowState == DataRowState.Modified) r40.RejectChanges();
                if (!_bolWriteQuaIrap) _objTrasferimentiEventHandler.ColorId.RestoreShadow();
                // Closing the shadow and removing the handler mirror the setup at the start of
                // this branch. Skipping them would leave the handler attached to r40.
                _objTrasferimentiEventHandler.ColorId.CloseShadow();
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(r40);
            }
        }
    }
}
