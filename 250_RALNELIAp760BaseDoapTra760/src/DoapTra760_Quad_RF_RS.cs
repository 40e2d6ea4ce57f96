/*
 * Copies one RF source row from the temporary transfer dataset into the 760_072 row of the current
 * declaration. Depending on SocEnte, it also loads either the 760_039 or the 760_063 row, and each
 * row is created detached when none is loaded. A 760_072 row marked closed stops the method at
 * once and records a flag. Otherwise the rows and datasets are handed to a series of writer
 * methods, most of which are skipped when the source's RipDatiContStudi field is "X".
 */
using RALNELIA.Framework.CS.Base.Serv_Utility;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.p760.Base.Serv_Persistenza;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        /// <summary>
        /// dr must be an X802RFSoc row. strBil and strProsp are only passed through to _WriteRF and
        /// the RS writers.
        /// </summary>
        private void _QuaRF_RS(System.Data.DataRow dr, string strBil, string strProsp)
        {
            Conditions conditions;
            string strSortExpression;
            dsTmpTraSC.X802RFSocRow drFrom = (dsTmpTraSC.X802RFSocRow)dr;
            dsTmpTraSC.X802RFSocDataTable dtFrom = _dsTmpTraSC.X802RFSoc;

            ds760_072 ds = new ds760_072();
            ds760_072._760_072DataTable dt = ds._760_072;
            _PrepareCondition(ds._760_072.TableName, out conditions, out strSortExpression);
            System.Data.DataRow[] dataRows;
            ds = (ds760_072)_objDsContanier.Load(ds, ds._760_072.TableName, conditions, strSortExpression, out dataRows, true);
            ds760_072._760_072Row drTo;
            // As in the other sections, a new row is created detached with key fields taken from
            // _drAnagragrafica760 and AreaUpd set to false. int.Parse throws if KeyDic is not an
            // integer string.
            if (dataRows == null || dataRows.Length == 0)
            {
                drTo = ds._760_072.New_760_072Row();
                drTo.ChiavePadre = _drAnagragrafica760.KeyDic;
                drTo.ChiaveCustom = "072";
                drTo.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                drTo.Sys_NumDic = int.Parse(drTo.ChiavePadre);
                drTo.AreaUpd = false;
            }
            else
                drTo = (ds760_072._760_072Row)dataRows[0];

            // A row with QuadroChiuso "X" ends the method before 760_039 or 760_063 is loaded. On
            // this path _WriteDataChkListContab is not called.
            if (drTo.QuadroChiuso == "X")
            {
                _intFlagQuadroChiuso = 17;
                return;
            }

            ds760_039 ds039 = null;
            ds760_063 ds063 = null;
            if (_drAnagragrafica760.SocEnte == 0) ds039 = new ds760_039();
            else ds063 = new ds760_063();
            ds760_039._760_039Row dr039 = null;
            ds760_063._760_063Row dr063 = null;
            // Only one of the two datasets is loaded: SocEnte 0 selects 760_039, and any other
            // value selects 760_063. The other dataset and row stay null, so ds039 and dr039 reach
            // the writers below as null whenever SocEnte is not 0.
            if (_drAnagragrafica760.SocEnte == 0)
            {
                ds039 = new ds760_039();
                ds760_039._760_039DataTable dt039 = ds039._760_039;
                _PrepareCondition(ds039._760_039.TableName, out conditions, out strSortExpression);
                System.Data.DataRow[] dataRows039;
                ds039 = (ds760_039)_objDsContanier.Load(ds039, ds039._760_039.TableName, conditions, strSortExpression, out dataRows039, true);
                if (dataRows039 == null || dataRows039.Length == 0)
                {
                    dr039 = ds039._760_039.New_760_039Row();
                    dr039.ChiavePadre = _drAnagragrafica760.KeyDic;
                    dr039.ChiaveCustom = "039";
                    dr039.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    dr039.Sys_NumDic = int.Parse(dr039.ChiavePadre);
                    dr039.AreaUpd = false;
                }
                else
                    dr039 = (ds760_039._760_039Row)dataRows039[0];

            }
            else
            {
                ds063 = new ds760_063();
                ds760_063._760_063DataTable dt063 = ds063._760_063;
                _PrepareCondition(ds063._760_063.TableName, out conditions, out strSortExpression);
                System.Data.DataRow[] dataRows063;
                ds063 = (ds760_063)_objDsContanier.Load(ds063, ds063._760_063.TableName, conditions, strSortExpression, out dataRows063, true);
                if (dataRows063 == null || dataRows063.Length == 0)
                {
                    dr063 = ds063._760_063.New_760_063Row();
                    dr063.ChiavePadre = _drAnagragrafica760.KeyDic;
                    dr063.ChiaveCustom = "063";
                    dr063.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    dr063.Sys_NumDic = int.Parse(dr063.ChiavePadre);
                    dr063.AreaUpd = false;
                }
                else
                    dr063 = (ds760_063._760_063Row)dataRows063[0];
            }
            // When RipDatiContStudi is "X", the RF, RS, ErogazioniLiberali, DettaglioCooperative
            // and QuaRFAltS steps are skipped, and only _AltriDatiContabiliStudi and the checklist
            // write run.
            if (OkCampoString(drFrom, dtFrom.X802_RipDatiContStudiColumn) != "X")
            {
                _WriteRF(ds, ds039, drTo, dr039, drFrom, dtFrom, strBil, strProsp);
                if (_drAnagragrafica760.SocEnte == 0) _WriteRSSoc(ds039, dr039, drFrom, dtFrom, strBil, strProsp);
                else _WriteRSEnc(ds063, dr063, drFrom, dtFrom, strBil, strProsp);

                _ErogazioniLiberali(ds, drTo, ds039, dr039, drFrom, dtFrom);
                _DettaglioCooperative(ds, drTo, ds039, dr039, drFrom, dtFrom);
                // _QuaRFAltS takes the 760_039 data, which is loaded only for SocEnte 0, so it
                // runs only in that case.
                if (_drAnagragrafica760.SocEnte == 0)
                    _QuaRFAltS(ds, drTo, ds039, dr039, drFrom, dtFrom);
            }
            // Runs on every call that passes the closed-section check, whatever RipDatiContStudi
            // holds.
            _AltriDatiContabiliStudi(ds, drTo, ds039, dr039, drFrom, dtFrom);
            _WriteDataChkListContab();
        }
    }
}
