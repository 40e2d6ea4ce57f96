/*
 * Copies one record of company-level data from a temporary transfer row (drX802) into a row of the
 * 760_039 table, one field at a time, and then either keeps or rolls back the result. The method
 * registers the target row with the ColorId handler and calls CreateShadow before any assignment,
 * and removes the row from that handler at the very end. Between those calls it toggles
 * SuspendHandler around some groups of fields. Which groups are copied depends on the
 * _bolFlagConversione flag, the strBil and strProsp selectors, the target row's RowState and two
 * flags on the source row. The _bolWriteQua flag then decides whether the row is kept, added to
 * the table and marked as compiled, or has its changes reverted.
 */
using System.Windows.Forms;
using System.Data;

using RALNELIA.Framework.CS.Base.Serv_Utility;
using Bridator.p760.Base.Serv_Persistenza;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_Utility;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Acda_AccessoBase;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        /// <summary>
        /// Fills dr039 from drX802 and, when _bolWriteQua is set and the row reports AreaUpd,
        /// commits it into ds039. dtX802 supplies only the column objects used to read drX802, so
        /// it must be the table that drX802 belongs to. dr039 may be detached; it is added to ds039
        /// only on the write path. strBil is compared only with "0" and "1", and strProsp only with
        /// "1"; any other value, including null, skips the matching blocks.
        /// </summary>
        private void _WriteRSSoc(
          ds760_039 ds039, ds760_039._760_039Row dr039, dsTmpTraSC.X802RFSocRow drX802,
          dsTmpTraSC.X802RFSocDataTable dtX802, string strBil, string strProsp)
        {
            // The row has to be registered with ColorId before anything is assigned, and the
            // matching RemoveEventHandler is the last statement of the method. A change to this
            // method that adds an early return would leave the row registered.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { dr039 });
            // CreateShadow is called before the first assignment, so the shadow it takes comes
            // from dr039 as it was before this copy. On the path where _bolWriteQua is false,
            // RestoreShadow at the end returns to that state.
            _objTrasferimentiEventHandler.ColorId.CreateShadow();
            // These three string fields and the short and long fields below are always copied,
            // whatever the flags and selectors hold. OkCampoString, OkCampoShort and OkCampoLong
            // are matched to the target column's type, so a new field must use the helper that
            // matches its type.
            dr039.S74CodEst1 = OkCampoString((DataRow)drX802, dtX802.X802_S74CodEst1Column);
            dr039.S74CodEst2 = OkCampoString((DataRow)drX802, dtX802.X802_S74CodEst2Column);
            dr039.S74CodEst3 = OkCampoString((DataRow)drX802, dtX802.X802_S74CodEst3Column);
            dr039.S77Numc1 = OkCampoShort((DataRow)drX802, dtX802.X802_S77Numc1Column);
            dr039.S77Impc2 = OkCampoLong((DataRow)drX802, dtX802.X802_S77Impc2Column);
            dr039.S77Numc3 = OkCampoShort((DataRow)drX802, dtX802.X802_S77Numc3Column);
            dr039.S77Impc4 = OkCampoLong((DataRow)drX802, dtX802.X802_S77Impc4Column);
            dr039.S78Numc1 = OkCampoShort((DataRow)drX802, dtX802.X802_S78Numc1Column);
            dr039.S78Impc2 = OkCampoLong((DataRow)drX802, dtX802.X802_S78Impc2Column);
            dr039.S78Numc3 = OkCampoShort((DataRow)drX802, dtX802.X802_S78Numc3Column);
            dr039.S78Impc4 = OkCampoLong((DataRow)drX802, dtX802.X802_S78Impc4Column);
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            // During a conversion (_bolFlagConversione true) the previous-year value is left as it
            // is in dr039, while the current-year value on the next line is always overwritten.
            if (!_bolFlagConversione)
                dr039.S101EsPrec = OkCampoLong((DataRow)drX802, dtX802.X802_S101EsPrecColumn);
            dr039.S101EsCorr = OkCampoLong((DataRow)drX802, dtX802.X802_S101EsCorrColumn);
            dr039.S106c2 = OkCampoString((DataRow)drX802, dtX802.X802_S106c2Column);
            dr039.S106c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S106c3Column);
            dr039.S106c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S106c4Column);
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            dr039.S106BarA = OkCampoString((DataRow)drX802, dtX802.X802_S106BarAColumn);
            dr039.S106BarB = OkCampoString((DataRow)drX802, dtX802.X802_S106BarBColumn);
            dr039.S106BarC = OkCampoString((DataRow)drX802, dtX802.X802_S106BarCColumn);
            dr039.S107 = OkCampoLong((DataRow)drX802, dtX802.X802_S107Column);
            // This block runs for a row that is new, meaning it is Detached and in no table, or
            // Added and not yet accepted. It also runs for an existing row when the source row has
            // X802_BarACE set. For an Unchanged or Modified row whose source has X802_BarACE
            // false, every field in the block keeps its current value.
            if (dr039.RowState == DataRowState.Detached || dr039.RowState == DataRowState.Added ||
              drX802.X802_BarACE)
            {
                // Inside the block the conversion flag still applies, but only to
                // S113_EccPreUnico. This assignment also runs before SuspendHandler is set, unlike
                // the other fields in the block.
                if (!_bolFlagConversione)
                    dr039.S113_EccPreUnico = OkCampoLong((DataRow)drX802, dtX802.X802_S113_EccPreUnicoColumn);
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr039.S113_PatrNetto = OkCampoLong((DataRow)drX802, dtX802.X802_S113_PatrNettoColumn);
                dr039.S113_UtilePerd = OkCampoLong((DataRow)drX802, dtX802.X802_S113_UtilePerdColumn);
                dr039.S113_EccNoAttr = OkCampoLong((DataRow)drX802, dtX802.X802_S113_EccNoAttrColumn);
                dr039.S113_RecACEInn = OkCampoLong((DataRow)drX802, dtX802.X802_S113_RecACEInnColumn);
                dr039.S115c1 = OkCampoShort((DataRow)drX802, dtX802.X802_S115c1Column);
                dr039.S115c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S115c2Column);
                dr039.S115c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S115c3Column);
                dr039.S115c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S115c4Column);
                dr039.S115c5 = OkCampoLong((DataRow)drX802, dtX802.X802_S115c5Column);
                dr039.S115c6 = OkCampoLong((DataRow)drX802, dtX802.X802_S115c6Column);
                dr039.S115c7 = OkCampoLong((DataRow)drX802, dtX802.X802_S115c7Column);
                dr039.S115c8 = OkCampoLong((DataRow)drX802, dtX802.X802_S115c8Column);
                dr039.S115c9 = OkCampoLong((DataRow)drX802, dtX802.X802_S115c9Column);
                dr039.S115c10 = OkCampoLong((DataRow)drX802, dtX802.X802_S115c10Column);
                dr039.S115c11 = OkCampoLong((DataRow)drX802, dtX802.X802_S115c11Column);
                dr039.DedAceSpettante = OkCampoLong((DataRow)drX802, dtX802.X802_DedAceSpettanteColumn);
                dr039.DedAceRicevuto = OkCampoLong((DataRow)drX802, dtX802.X802_DedAceRicevutoColumn);
                dr039.DedAceAttribuito = OkCampoLong((DataRow)drX802, dtX802.X802_DedAceAttribuitoColumn);
                dr039.DedAceCeduto = OkCampoLong((DataRow)drX802, dtX802.X802_DedAceCedutoColumn);
                dr039.DedAceRimborso = OkCampoLong((DataRow)drX802, dtX802.X802_DedAceRimborsoColumn);
                dr039.DedAceTraspCons = OkCampoLong((DataRow)drX802, dtX802.X802_DedAceTraspConsColumn);
                dr039.DedAceRiversato = OkCampoLong((DataRow)drX802, dtX802.X802_DedAceRiversatoColumn);
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            }
            // Opening balances (the c1 columns of CapSoc and of the reserve fields) are copied
            // only when strBil is "0" or "1" and no conversion is running. For example, strBil "0"
            // with _bolFlagConversione false copies them, while strBil "1" with conversion true
            // leaves them untouched.
            if (strBil == "0" || strBil == "1")
            {
                if (!_bolFlagConversione)
                {
                    dr039.CapSoc_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_CapSoc_c1Column);
                    dr039.CapSoc_c5 = OkCampoLong((DataRow)drX802, dtX802.X802_CapSoc_c5Column);
                    dr039.CapSoc_c9 = OkCampoLong((DataRow)drX802, dtX802.X802_CapSoc_c9Column);
                    dr039.RisCap_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_RisCap_c1Column);
                    dr039.RisEx170_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_RisEx170_c1Column);
                    dr039.RisUtiTrasp_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUtiTrasp_c1Column);
                    dr039.RisUti_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUti_c1Column);
                    dr039.RisUti2007_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUti2007_c1Column);
                    dr039.RisUti2016_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUti2016_c1Column);
                    dr039.RisUtiAnteSIIQ_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUtiAnteSIIQ_c1Column);
                    dr039.RisUtiSIIQ_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUtiSIIQ_c1Column);
                    dr039.RisLoc_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_RisLoc_c1Column);
                    dr039.RisSosp_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_RisSosp_c1Column);
                    dr039.RisUti2017_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUti2017_c1Column);
                }
            }
            // The other columns of the same capital and reserve fields are copied whatever the
            // value of strBil. So a strBil value other than "0" or "1" still updates these
            // columns, while their c1 counterparts above stay as they were.
            dr039.CapSoc_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_CapSoc_c2Column);
            dr039.CapSoc_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_CapSoc_c3Column);
            dr039.CapSoc_c6 = OkCampoLong((DataRow)drX802, dtX802.X802_CapSoc_c6Column);
            dr039.CapSoc_c7 = OkCampoLong((DataRow)drX802, dtX802.X802_CapSoc_c7Column);
            dr039.CapSoc_c10 = OkCampoLong((DataRow)drX802, dtX802.X802_CapSoc_c10Column);
            dr039.CapSoc_c11 = OkCampoLong((DataRow)drX802, dtX802.X802_CapSoc_c11Column);
            dr039.RisCap_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_RisCap_c2Column);
            dr039.RisCap_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_RisCap_c3Column);
            dr039.RisEx170_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_RisEx170_c3Column);
            dr039.RisUtiTrasp_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUtiTrasp_c2Column);
            dr039.RisUtiTrasp_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUtiTrasp_c3Column);
            dr039.RisUti_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUti_c2Column);
            dr039.RisUti_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUti_c3Column);
            dr039.RisUti2007_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUti2007_c3Column);
            dr039.RisUti2016_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUti2016_c3Column);
            dr039.RisUti2017_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUti2017_c3Column);
            dr039.RisUtiAnteSIIQ_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUtiAnteSIIQ_c3Column);
            dr039.RisUtiSIIQ_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUtiSIIQ_c2Column);
            dr039.RisUtiSIIQ_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_RisUtiSIIQ_c3Column);
            dr039.RisLoc_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_RisLoc_c2Column);
            dr039.RisLoc_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_RisLoc_c3Column);
            dr039.RisSosp_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_RisSosp_c2Column);
            dr039.RisSosp_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_RisSosp_c3Column);
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            if (dr039.RowState == DataRowState.Detached || drX802.X802_BarACE)
                dr039.UtiPerd_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_UtiPerd_c4Column);
            dr039.UtiPerd_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_UtiPerd_c1Column);
            dr039.UtiPerd_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_UtiPerd_c2Column);
            dr039.UtiPerd_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_UtiPerd_c3Column);
            dr039.UtiPerdSIIQ_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_UtiPerdSIIQ_c1Column);
            dr039.UtiPerdSIIQ_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_UtiPerdSIIQ_c2Column);
            dr039.UtiPerdSIIQ_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_UtiPerdSIIQ_c3Column);
            dr039.UtiPerdSIIQ_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_UtiPerdSIIQ_c4Column);
            // S280Variazione has its own gate: it is copied for a Detached row or when the source
            // row has X802_TraVariazione set, whatever the value of X802_BarACE.
            if (dr039.RowState == DataRowState.Detached || drX802.X802_TraVariazione)
                dr039.S280Variazione = OkCampoString((DataRow)drX802, dtX802.X802_S280VariazioneColumn);
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            // These loss, dividend and S290 values are copied unconditionally and with
            // SuspendHandler false.
            dr039.S143Minusvalenze = OkCampoLong((DataRow)drX802, dtX802.X802_S143MinusvalenzeColumn);
            dr039.S144Minusvalenze1 = OkCampoLong((DataRow)drX802, dtX802.X802_S144Minusvalenze1Column);
            dr039.S144Minusvalenze2 = OkCampoLong((DataRow)drX802, dtX802.X802_S144Minusvalenze2Column);
            dr039.S144Dividendi2 = OkCampoLong((DataRow)drX802, dtX802.X802_S144Dividendi2Column);
            dr039.S290PerPres = OkCampoLong((DataRow)drX802, dtX802.X802_S290PerPresColumn);
            if (strBil == "0" || strBil == "1")
            {
                if (strBil == "1")
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr039.S01_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S01_c2Column);
                dr039.S02_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S02_c2Column);
                dr039.S03_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S03_c2Column);
                dr039.S04_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S04_c2Column);
                dr039.S05_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S05_c2Column);
                dr039.S06_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S06_c2Column);
                dr039.S07_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S07_c2Column);
                dr039.S08_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S08_c2Column);
                dr039.S09_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S09_c2Column);
                dr039.S10_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S10_c2Column);
                dr039.S11_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S11_c2Column);
                dr039.S12_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S12_c2Column);
                dr039.S13_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S13_c2Column);
                // S13 and S21 also carry a c6 column, copied here next to their c2 values. The
                // matching c5 columns are copied in the c1 block further down.
                dr039.S13_c6 = OkCampoLong((DataRow)drX802, dtX802.X802_S13_c6Column);
                dr039.S14_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S14_c2Column);
                dr039.S15_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S15_c2Column);
                dr039.S16_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S16_c2Column);
                dr039.S17_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S17_c2Column);
                dr039.S18_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S18_c2Column);
                dr039.S19_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S19_c2Column);
                dr039.S20_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S20_c2Column);
                dr039.S21_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S21_c2Column);
                dr039.S21_c6 = OkCampoLong((DataRow)drX802, dtX802.X802_S21_c6Column);
                dr039.S22_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S22_c2Column);
                dr039.S23_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S23_c2Column);
                dr039.S24_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S24_c2Column);
                dr039.S25_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S25_c2Column);
                dr039.S01_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S01_c4Column);
                dr039.S02_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S02_c4Column);
                dr039.S03_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S03_c4Column);
                dr039.S04_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S04_c4Column);
                dr039.S05_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S05_c4Column);
                dr039.S06_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S06_c4Column);
                dr039.S07_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S07_c4Column);
                dr039.S08_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S08_c4Column);
                dr039.S09_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S09_c4Column);
                dr039.S10_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S10_c4Column);
                dr039.S11_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S11_c4Column);
                dr039.S12_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S12_c4Column);
                dr039.S13_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S13_c4Column);
                dr039.S14_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S14_c4Column);
                dr039.S15_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S15_c4Column);
                dr039.S16_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S16_c4Column);
                dr039.S17_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S17_c4Column);
                dr039.S18_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S18_c4Column);
                dr039.S19_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S19_c4Column);
                dr039.S20_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S20_c4Column);
                dr039.S21_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S21_c4Column);
                dr039.S22_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S22_c4Column);
                dr039.S23_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S23_c4Column);
                dr039.S24_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S24_c4Column);
                dr039.S25_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S25_c4Column);
                // The lettered rows S25A to S25E are copied only for the c4 column in this group.
                // Their c3 counterparts appear at the end of the c1/c3 block.
                dr039.S25A_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S25A_c4Column);
                dr039.S25B_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S25B_c4Column);
                dr039.S25C_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S25C_c4Column);
                dr039.S25D_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S25D_c4Column);
                dr039.S25E_c4 = OkCampoLong((DataRow)drX802, dtX802.X802_S25E_c4Column);
                if (strBil == "1")
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            }
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            // The c1 and c3 columns (with S13_c5, S21_c5 and S25A to S25E c3) are copied only for
            // strBil "1" outside a conversion. For strBil "0" these columns keep whatever dr039
            // already held.
            if (strBil == "1")
            {
                if (!_bolFlagConversione)
                {
                    dr039.S01_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S01_c1Column);
                    dr039.S02_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S02_c1Column);
                    dr039.S03_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S03_c1Column);
                    dr039.S04_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S04_c1Column);
                    dr039.S05_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S05_c1Column);
                    dr039.S06_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S06_c1Column);
                    dr039.S07_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S07_c1Column);
                    dr039.S08_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S08_c1Column);
                    dr039.S09_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S09_c1Column);
                    dr039.S10_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S10_c1Column);
                    dr039.S11_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S11_c1Column);
                    dr039.S12_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S12_c1Column);
                    dr039.S13_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S13_c1Column);
                    dr039.S13_c5 = OkCampoLong((DataRow)drX802, dtX802.X802_S13_c5Column);
                    dr039.S14_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S14_c1Column);
                    dr039.S15_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S15_c1Column);
                    dr039.S16_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S16_c1Column);
                    dr039.S17_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S17_c1Column);
                    dr039.S18_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S18_c1Column);
                    dr039.S19_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S19_c1Column);
                    dr039.S20_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S20_c1Column);
                    dr039.S21_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S21_c1Column);
                    dr039.S21_c5 = OkCampoLong((DataRow)drX802, dtX802.X802_S21_c5Column);
                    dr039.S22_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S22_c1Column);
                    dr039.S23_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S23_c1Column);
                    dr039.S24_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S24_c1Column);
                    dr039.S25_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S25_c1Column);
                    dr039.S01_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S01_c3Column);
                    dr039.S02_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S02_c3Column);
                    dr039.S03_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S03_c3Column);
                    dr039.S04_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S04_c3Column);
                    dr039.S05_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S05_c3Column);
                    dr039.S06_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S06_c3Column);
                    dr039.S07_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S07_c3Column);
                    dr039.S08_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S08_c3Column);
                    dr039.S09_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S09_c3Column);
                    dr039.S10_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S10_c3Column);
                    dr039.S11_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S11_c3Column);
                    dr039.S12_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S12_c3Column);
                    dr039.S13_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S13_c3Column);
                    dr039.S14_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S14_c3Column);
                    dr039.S15_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S15_c3Column);
                    dr039.S16_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S16_c3Column);
                    dr039.S17_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S17_c3Column);
                    dr039.S18_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S18_c3Column);
                    dr039.S19_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S19_c3Column);
                    dr039.S20_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S20_c3Column);
                    dr039.S21_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S21_c3Column);
                    dr039.S22_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S22_c3Column);
                    dr039.S23_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S23_c3Column);
                    dr039.S24_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S24_c3Column);
                    dr039.S25_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S25_c3Column);
                    dr039.S25A_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S25A_c3Column);
                    dr039.S25B_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S25B_c3Column);
                    dr039.S25C_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S25C_c3Column);
                    dr039.S25D_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S25D_c3Column);
                    dr039.S25E_c3 = OkCampoLong((DataRow)drX802, dtX802.X802_S25E_c3Column);
                }
            }
            if (strBil == "0" || strBil == "1")
            {
                dr039.IAS_PerNatura = OkCampoString((DataRow)drX802, dtX802.X802_IAS_PerNaturaColumn);
                dr039.S26_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S26_c1Column);
                dr039.S27_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S27_c1Column);
                dr039.S28_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S28_c1Column);
                dr039.S29_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S29_c1Column);
                dr039.S30_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S30_c1Column);
                dr039.S31_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S31_c1Column);
                dr039.S32_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S32_c1Column);
                dr039.S33_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S33_c1Column);
                dr039.IAS_PerDestinazione = OkCampoString((DataRow)drX802, dtX802.X802_IAS_PerDestinazioneColumn);
                dr039.S26_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S26_c2Column);
                dr039.S27_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S27_c2Column);
                dr039.S29_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S29_c2Column);
                dr039.S30_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S30_c2Column);
                dr039.S31_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S31_c2Column);
                dr039.S32_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S32_c2Column);
                dr039.S34_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S34_c2Column);
                dr039.S35_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S35_c1Column);
                dr039.S35_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S35_c2Column);
                dr039.S36_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S36_c1Column);
                dr039.S36_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S36_c2Column);
                dr039.S37_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S37_c1Column);
                dr039.S37_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S37_c2Column);
                dr039.S38_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S38_c1Column);
                dr039.S38_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S38_c2Column);
                dr039.S39_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S39_c1Column);
                dr039.S39_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S39_c2Column);
                dr039.S40_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S40_c1Column);
                dr039.S40_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S40_c2Column);
                dr039.S41_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S41_c1Column);
                dr039.S41_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S41_c2Column);
                dr039.S42_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S42_c1Column);
                dr039.S42_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S42_c2Column);
                dr039.S43_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S43_c1Column);
                dr039.S43_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S43_c2Column);
                dr039.S43A_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S43A_c1Column);
                dr039.S43A_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S43A_c2Column);
                dr039.S43B_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S43B_c1Column);
                dr039.S43B_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S43B_c2Column);
                dr039.S43C_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S43C_c1Column);
                dr039.S43C_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S43C_c2Column);
                dr039.S43D_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S43D_c1Column);
                dr039.S43D_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S43D_c2Column);
                dr039.S43E_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S43E_c1Column);
                dr039.S43E_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S43E_c2Column);
                dr039.S43F_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S43F_c1Column);
                dr039.S43F_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S43F_c2Column);
            }
            // From here to the end, assignments run with SuspendHandler false again.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            // The S51 to S53 block depends on strProsp instead of strBil. Only the columns listed
            // here are copied, and S52_c1 is not among them.
            if (strProsp == "1")
            {
                dr039.S51_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S51_c1Column);
                dr039.S53_c1 = OkCampoLong((DataRow)drX802, dtX802.X802_S53_c1Column);
                dr039.S51_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S51_c2Column);
                dr039.S52_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S52_c2Column);
                dr039.S53_c2 = OkCampoLong((DataRow)drX802, dtX802.X802_S53_c2Column);
            }
            // AreaUpd is read only after every copy above has been made. The commit runs only when
            // that value is true and _bolWriteQua is set; if AreaUpd is false, even with
            // _bolWriteQua set, the row is neither added nor reverted.
            if (dr039.AreaUpd && _bolWriteQua)
            {
                // A new row enters ds039 only at this point. A Detached row that misses this path
                // is never added and is left outside any table once the method returns.
                if (dr039.RowState == DataRowState.Detached)
                    ds039._760_039.Add_760_039Row(dr039);
                // Provenienza is set after the optional Add, so it is assigned the same way for a
                // row that was just added and for one that already existed.
                dr039.Provenienza = (short)2;
                // ForzaQuadro is checked against the whole dataset, cast to DataSetBase, after the
                // row has joined the table and received its Provenienza value.
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr039.ForzaQuadro, (DataSetBase)ds039);
                // The three marker fields on _drQuadriCompilati760 are set to "X" for every
                // committed row. No code here clears them.
                _drQuadriCompilati760.S_RichS = "X";
                _drQuadriCompilati760.CompRedditi = "X";
                _drQuadriCompilati760.Ricalcola760 = "X";
                // The declaration type is copied into _shrmTipoDich just before
                // _WriteChkListContab is called.
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            // When writing is disabled, an existing row that the copies left in the Modified state
            // is reverted. ADO.NET's RejectChanges restores the original values and returns the
            // row to Unchanged. Detached and Added rows are not touched here.
            if (!_bolWriteQua && dr039.RowState == DataRowState.Modified)
                dr039.RejectChanges();
            if (!_bolWriteQua)
                _objTrasferimentiEventHandler.ColorId.RestoreShadow();
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { dr039 });
        }
    }
}
