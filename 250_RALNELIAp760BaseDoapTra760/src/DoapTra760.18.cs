/*
 * Transfers IRAP amounts from a temporary source row into the stored 760_040 quadro row. _QuaIC
 * loads the first matching 760_040 row or builds a new one, and stops with flag 19 when that
 * quadro is closed. Otherwise it registers the row with the ColorId handler and opens a shadow
 * before overwriting the amounts. The row is saved and the compiled-quadri flags are set only when
 * the row reports AreaUpd and writing is enabled; when writing is disabled, changes are undone
 * instead.
 */
using System.Data;
using Bridator.p760.Base.Serv_Persistenza;
using Bridator.Framework.Base.Serv_DefBase;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using RALNELIA.Framework.CS.Base.Serv_Utility;

namespace RALNELIA.p760.Base.Doap_Tra760
{
	partial class DoapTra760
	{
        #region Gestione Irap
        #region _QuaIC
        private void _QuaIC(DataRow dr)
        {
            dsTmpTraSC.X803IQSocRow drIn = (dsTmpTraSC.X803IQSocRow)dr;
            dsTmpTraSC.X803IQSocDataTable dt = _dsTmpTraSC.X803IQSoc;
            Conditions conditions;
            string AdvSql;
            ds760_040 dsIn760_040 = new ds760_040();
            _PrepareCondition(dsIn760_040._760_040.TableName, out conditions, out AdvSql);
            // Load returns the matching rows through dr2; a null or empty result means no IRAP row
            // exists yet, so a fresh one is built below.
            dsIn760_040 = (ds760_040)(_objDsContanier.Load(dsIn760_040, dsIn760_040._760_040.TableName, conditions, AdvSql, out DataRow[] dr2, true));
            ds760_040._760_040Row drInIrap;
            if (dr2 == null || dr2.Length == 0)
                drInIrap = _RetNewRigoIrap(dsIn760_040);
            else drInIrap = (ds760_040._760_040Row)dr2[0];
            //Controlla se il quadro è chiuso
            if (drInIrap.QuadroChiuso == "X")
            {
                // Returns before the handler is attached, so there is no shadow to close or
                // handler to remove on this path.
                _intFlagQuadroChiuso = 19;
                return;
            }
            drInIrap.CodSog = 1;
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { drInIrap });
            // The shadow is created after the row is registered and before any field is assigned,
            // so a later RestoreShadow brings back the values as they were before the copy.
            _objTrasferimentiEventHandler.ColorId.CreateShadow();
            drInIrap.TipoIns = 2;
            
            // Each amount is turned into a string and passed to Calcoli.ValLong; most go through
            // _CheckValNeg with their source column, while VarRimLavIRAP, VarCorsoLavIRAP and
            // VarMatPriIndIRAP are converted as they are.
            drInIrap.RicvprestIRAP = Calcoli.ValLong(_CheckValNeg(drIn.X803_RicvprestIRAP, dt.X803_RicvprestIRAPColumn).ToString());
            drInIrap.VarRimLavIRAP = Calcoli.ValLong(drIn.X803_VarRimLavIRAP.ToString());
            drInIrap.VarCorsoLavIRAP = Calcoli.ValLong(drIn.X803_VarCorsoLavIRAP.ToString());
            drInIrap.IncrImmLavintIRAP = Calcoli.ValLong(_CheckValNeg(drIn.X803_IncrImmLavintIRAP, dt.X803_IncrImmLavintIRAPColumn).ToString());
            drInIrap.AltriRicProvIRAP = Calcoli.ValLong(_CheckValNeg(drIn.X803_AltriRicProvIRAP, dt.X803_AltriRicProvIRAPColumn).ToString());
            drInIrap.CostMatPrimeIndIRAP = Calcoli.ValLong(_CheckValNeg(drIn.X803_CostMatPrimeIndIRAP, dt.X803_CostMatPrimeIndIRAPColumn).ToString());
            drInIrap.CostiServiziIndIRAP = Calcoli.ValLong(_CheckValNeg(drIn.X803_CostiServiziIndIRAP, dt.X803_CostiServiziIndIRAPColumn).ToString());
            drInIrap.CosBeniTerziIndIRAP = Calcoli.ValLong(_CheckValNeg(drIn.X803_CosBeniTerziIndIRAP, dt.X803_CosBeniTerziIndIRAPColumn).ToString());
            drInIrap.AmmImmImmIndIRAP = Calcoli.ValLong(_CheckValNeg(drIn.X803_AmmImmImmIndIRAP, dt.X803_AmmImmImmIndIRAPColumn).ToString());
            drInIrap.AmmImmMatIndIRAP = Calcoli.ValLong(_CheckValNeg(drIn.X803_AmmImmMatIndIRAP, dt.X803_AmmImmMatIndIRAPColumn).ToString());
            drInIrap.VarMatPriIndIRAP = Calcoli.ValLong(drIn.X803_VarMatPriIndIRAP.ToString());
            drInIrap.OneriDivGestIRAP = Calcoli.ValLong(_CheckValNeg(drIn.X803_OneriDivGestIRAP, dt.X803_OneriDivGestIRAPColumn).ToString());

            if (drInIrap.AreaUpd && _bolWriteQuaIrap)
            {
                // A newly built row is still detached and must be added to its table before it can
                // be saved.
                if (drInIrap.RowState == DataRowState.Detached)
                    dsIn760_040._760_040.Add_760_040Row(drInIrap);
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(drInIrap.ForzaQuadro, dsIn760_040);
                // Marks the IC section as compiled and flags the 760 for recalculation.
                _drQuadriCompilati760.S_RichIC = "X";
				_drQuadriCompilati760.Ricalcola760 = "X";
				_shrmTipoDich_Irap = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            _WriteDataChkListContab();
            // When writing is off, a modified loaded row is rolled back so no pending edits
            // remain.
            if (!_bolWriteQuaIrap && drInIrap.RowState == DataRowState.Modified)
                drInIrap.RejectChanges();
            // With writing disabled, the shadow taken before the values were copied is restored,
            // so the row goes back to bridator loaded state.
            if (!_bolWriteQuaIrap)
                _objTrasferimentiEventHandler.ColorId.RestoreShadow();
            // The shadow is closed and the handler removed on both the write and the non-write
            // paths.
            _objTrasferimentiEventHandler.ColorId.CloseShadow();
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { drInIrap });
        }
        #endregion
        #endregion
    }
}
