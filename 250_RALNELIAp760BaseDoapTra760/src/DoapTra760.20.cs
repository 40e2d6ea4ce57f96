/*
 * Copies values from temporary transfer rows into stored 760 rows and flags which parts are filled
 * in. _SezOper_S and _SezOper_E each load an existing 029 or 027 row through _objDsContanier.Load,
 * or build a new detached one keyed on _drAnagragrafica760. They attach the ColorId handler to
 * that row, then copy the yearly fields that X827_A_TipoTras selects. Only a row whose AreaUpd is
 * true after the copies is added to its table, marks _drQuadriCompilati760 and writes the
 * accounting checklist. _SezOper_S also loads or builds a linked 361 row and fills it the same
 * way. _QuaRX only stamps the RX checklist fields on _drQuadriCompilati760.
 */
using System;
using System.Data;

using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_NLog;
using Bridator.p760.Base.Serv_Persistenza;
using Serv_Persistenza = Bridator.p760.Base.Serv_Persistenza;

using RALNELIA.Framework.CS.Base.Serv_Utility;
using C = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli;
using RALNELIA.p760.Base.Serv_PerSysTracont;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    /// <summary>Gestione Tracciati Fiscali Competenza e Studi di Settore</summary>
    public partial class DoapTra760
    {
        #region Sezioni operatori
        /// <summary>Sezione operatori soc ser</summary>
        /// <param name="dr">dr x827</param>
        private void _SezOper_S(DataRow dr)
        {

            Conditions conds;
            string strWhere;
            // The cast throws InvalidCastException if the caller passes a row from any other
            // table, so the method must only receive X827FOSoc rows.
            RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X827FOSocRow dr827FOSoc = (RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X827FOSocRow)dr;
            dsTmpTraSC.X827FOSocDataTable dt827FOSoc = _dsTmpTraSC.X827FOSoc;
            Serv_Persistenza.ds760_029 ds760_029 = new Serv_Persistenza.ds760_029();
            Serv_Persistenza.ds760_029._760_029Row dr760_029;
            DataRow[] drChildren;
            Serv_Persistenza.ds760_029._760_029DataTable dt760_029 = ds760_029._760_029;

            // recupero il 029
            _PrepareCondition(ds760_029._760_029.TableName, out conds, out strWhere);
            // Load returns the dataset to use from here on and puts the matching rows in
            // drChildren, so the empty dataset built above is replaced by the loaded one.
            ds760_029 = (Serv_Persistenza.ds760_029)_objDsContanier.Load(ds760_029, ds760_029._760_029.TableName, conds, strWhere, out drChildren, true);
            // When no stored 029 row exists, a fresh one is built. New_760_029Row gives a detached
            // row, so it is not yet in the table.
            if (drChildren == null || drChildren.Length == 0)
            {
                dr760_029 = ds760_029._760_029.New_760_029Row();
                dr760_029.ChiavePadre = _drAnagragrafica760.KeyDic;
                dr760_029.ChiaveCustom = "029";
                dr760_029.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                // Sys_NumDic is the numeric form of the registry key, so KeyDic "125" gives 125. A
                // key that is not a valid integer makes Int32.Parse throw.
                dr760_029.Sys_NumDic = Int32.Parse(dr760_029.ChiavePadre);
                dr760_029.AreaUpd = false;
            }
            else
                dr760_029 = (Serv_Persistenza.ds760_029._760_029Row)drChildren[0];

            // The handler is attached before any field is written, so every copy below goes
            // through it. It is detached at the end of the 029 work, before the 361 row is
            // touched.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_029);
            bool bol2022 = false;
            long lngTotRedditi = 0;
            // The transfer type chooses the years to copy. 0 and any unlisted value copy no yearly
            // fields. 1 copies only 2022. 2 copies 2020 and 2021 when the condition below holds,
            // and copies 2022 in every case.
            switch (C.ValShort(dr827FOSoc.X827_A_TipoTras))
            {
                case 0:
                    break;
                case 1:
                    bol2022 = true;
                    break;
                case 2:
                    // The 2020 and 2021 columns are copied when this is not a conversion, or when
                    // the conversion comes from a telematic file. With _bolFlagConversione true
                    // and _bolFlagConvDaFileTelem false, type 2 skips these two years but still
                    // sets bol2022.
                    if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
                    {
                        dr760_029.A2020_GG = C.ValShort(dr827FOSoc.X827_A2020_GG);
                        // Each source value is turned to text and parsed by C.ValLong, so the
                        // target columns get long values whatever the source column type is.
                        dr760_029.A2020_Beni = C.ValLong(dr827FOSoc.X827_A2020_Beni.ToString());
                        dr760_029.A2020_Imm = C.ValLong(dr827FOSoc.X827_A2020_Imm.ToString());
                        dr760_029.A2020_ImmA10 = C.ValLong(dr827FOSoc.X827_A2020_ImmA10.ToString());
                        dr760_029.A2020_ImmAb = C.ValLong(dr827FOSoc.X827_A2020_ImmAb.ToString());
                        dr760_029.A2020_Altre = C.ValLong(dr827FOSoc.X827_A2020_Altre.ToString());
                        dr760_029.A2020_Comuni = C.ValLong(dr827FOSoc.X827_A2020_Comuni.ToString());
                        dr760_029.A2020_Ricavi = C.ValLong(dr827FOSoc.X827_A2020_Ricavi.ToString());
                        dr760_029.A2020_IncRim = C.ValLong(dr827FOSoc.X827_A2020_IncRim.ToString());
                        dr760_029.A2020_Prov = C.ValLong(dr827FOSoc.X827_A2020_Prov.ToString());

                        dr760_029.A2021_GG = C.ValShort(dr827FOSoc.X827_A2021_GG);
                        dr760_029.A2021_Beni = C.ValLong(dr827FOSoc.X827_A2021_Beni.ToString());
                        dr760_029.A2021_Imm = C.ValLong(dr827FOSoc.X827_A2021_Imm.ToString());
                        dr760_029.A2021_ImmA10 = C.ValLong(dr827FOSoc.X827_A2021_ImmA10.ToString());
                        dr760_029.A2021_ImmAb = C.ValLong(dr827FOSoc.X827_A2021_ImmAb.ToString());
                        dr760_029.A2021_Altre = C.ValLong(dr827FOSoc.X827_A2021_Altre.ToString());
                        dr760_029.A2021_Comuni = C.ValLong(dr827FOSoc.X827_A2021_Comuni.ToString());
                        dr760_029.A2021_Ricavi = C.ValLong(dr827FOSoc.X827_A2021_Ricavi.ToString());
                        dr760_029.A2021_IncRim = C.ValLong(dr827FOSoc.X827_A2021_IncRim.ToString());
                        dr760_029.A2021_Prov = C.ValLong(dr827FOSoc.X827_A2021_Prov.ToString());

                        // Absolute values are summed so that positive and negative amounts cannot
                        // cancel to zero. Ricavi -500, IncRim 0 and Prov 200 give 700.
                        lngTotRedditi = Math.Abs(dr760_029.A2020_Ricavi) + Math.Abs(dr760_029.A2020_IncRim) + Math.Abs(dr760_029.A2020_Prov);
                        lngTotRedditi += Math.Abs(dr760_029.A2021_Ricavi) + Math.Abs(dr760_029.A2021_IncRim) + Math.Abs(dr760_029.A2021_Prov);
                    }
                    bol2022 = true;
                    break;
                default:
                    break;
            }

            if (bol2022)
            {
                dr760_029.A2022_GG = C.ValShort(dr827FOSoc.X827_A2022_GG);
                dr760_029.A2022_Beni = C.ValLong(dr827FOSoc.X827_A2022_Beni.ToString());
                dr760_029.A2022_Imm = C.ValLong(dr827FOSoc.X827_A2022_Imm.ToString());
                dr760_029.A2022_ImmA10 = C.ValLong(dr827FOSoc.X827_A2022_ImmA10.ToString());
                dr760_029.A2022_ImmAb = C.ValLong(dr827FOSoc.X827_A2022_ImmAb.ToString());
                dr760_029.A2022_Altre = C.ValLong(dr827FOSoc.X827_A2022_Altre.ToString());
                dr760_029.A2022_Comuni = C.ValLong(dr827FOSoc.X827_A2022_Comuni.ToString());
                dr760_029.A2022_Ricavi = C.ValLong(dr827FOSoc.X827_A2022_Ricavi.ToString());
                dr760_029.A2022_IncRim = C.ValLong(dr827FOSoc.X827_A2022_IncRim.ToString());
                dr760_029.A2022_Prov = C.ValLong(dr827FOSoc.X827_A2022_Prov.ToString());
                // The 2022 amounts are added to any 2020 and 2021 total, so type 1 tests only 2022
                // and type 2 with a skipped copy also tests only 2022.
                lngTotRedditi += Math.Abs(dr760_029.A2022_Ricavi) + Math.Abs(dr760_029.A2022_IncRim) + Math.Abs(dr760_029.A2022_Prov);
            }
            // Rip_Bil is set to 1 only when some amount is non-zero. A zero total leaves whatever
            // value the loaded row already had.
            if (lngTotRedditi != 0) dr760_029.Rip_Bil = 1;

            // New rows start with AreaUpd false, so a new row reaches its table here only if
            // AreaUpd has become true by this check.
            if (dr760_029.AreaUpd)
            {
                // The handler is suspended before Provenienza and the forcing check write to the
                // row, so those writes happen with the handler suspended.
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr760_029.Provenienza = 2;
                // Only a detached row is added. Adding a row that already belongs to the table
                // would throw, and loaded rows are already attached.
                if (dr760_029.RowState == DataRowState.Detached)
                    ds760_029._760_029.Add_760_029Row(dr760_029);

                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_029.ForzaQuadroSocNoOp, ds760_029);

                // The section and income flags are marked, and the declaration type is copied into
                // _shrmTipoDich just before _WriteChkListContab runs.
                _drQuadriCompilati760.S_RichSocNoOp = "X";
                _drQuadriCompilati760.CompRedditi = "X";
                _drQuadriCompilati760.Ricalcola760 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_029);

            //cercare il 361 se esiste, altrimenti generarlo
            Serv_Persistenza.ds760_361 ds760_361 = new Serv_Persistenza.ds760_361();
            Serv_Persistenza.ds760_361._760_361Row dr760_361;
            DataRow[] drChildren361;
            Serv_Persistenza.ds760_361._760_361DataTable dt760_361 = ds760_361._760_361;
            // The 361 row is looked up with the child condition builder rather than
            // _PrepareCondition, and Load is called with false instead of true.
            _PrepareConditionSon(ds760_361._760_361.TableName, out conds, out strWhere);
            ds760_361 = (Serv_Persistenza.ds760_361)_objDsContanier.Load(ds760_361, ds760_361._760_361.TableName, conds, strWhere, out drChildren361, false);
            if (drChildren361 == null || drChildren361.Length == 0)
            {
                dr760_361 = ds760_361._760_361.New_760_361Row();
                dr760_361.ChiavePadreDic = _drAnagragrafica760.KeyDic;
                // ChiavePadreCustom "029" ties the new 361 row to the 029 row handled above.
                dr760_361.ChiavePadreCustom = "029";
                dr760_361.ChiaveCustom = "361";
                dr760_361.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                dr760_361.Sys_NumDic = Int32.Parse(dr760_361.ChiavePadreDic);
                dr760_361.AreaUpd = false;
            }
            else
                dr760_361 = (Serv_Persistenza.ds760_361._760_361Row)drChildren361[0];

            // These seven fields are copied whatever the transfer type is, and no event handler is
            // attached to the 361 row.
            dr760_361.RicVendPrest = C.ValLong(dr827FOSoc.X827_RicVendPrest.ToString());
            dr760_361.VarRimLav = C.ValLong(dr827FOSoc.X827_VarRimLav.ToString());
            dr760_361.VarLavOrd = C.ValLong(dr827FOSoc.X827_VarLavOrd.ToString());
            dr760_361.AltriRicavi = C.ValLong(dr827FOSoc.X827_AltriRicavi.ToString());
            dr760_361.ProventiFin = C.ValLong(dr827FOSoc.X827_ProventiFin.ToString());
            dr760_361.VarRimMatPrime = C.ValLong(dr827FOSoc.X827_VarRimMatPrime.ToString());
            dr760_361.VarRimMerci = C.ValLong(dr827FOSoc.X827_VarRimMerci.ToString());
            // A 361 row is stored only if its AreaUpd is true. If its 029 parent was not added
            // earlier, the parent is flagged and added too, so a stored 361 never sits beside a
            // detached 029.
            if (dr760_361.AreaUpd)
            {
                if (dr760_361.RowState == DataRowState.Detached) ds760_361._760_361.Add_760_361Row(dr760_361);
                if (dr760_029.RowState == DataRowState.Detached)
                {
                    // AreaUpd is set before the add, so the parent row goes into the table already
                    // marked as updated.
                    dr760_029.AreaUpd = true;
                    ds760_029._760_029.Add_760_029Row(dr760_029);
                }

                _drQuadriCompilati760.S_RichSocNoOp = "X";
                _drQuadriCompilati760.CompRedditi = "X";
                _drQuadriCompilati760.Ricalcola760 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            // The data checklist is written on every path, even when neither row was stored.
            _WriteDataChkListContab();
        }
        /// <summary>Sezione operatori ass acc</summary>
        /// <param name="dr">dr x827</param>
        private void _SezOper_E(DataRow dr)
        {

            Conditions conds;
            string strWhere;
            // Same cast rule as the S section: a row that is not an X827FOSoc row makes the method
            // throw.
            RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X827FOSocRow dr827FOSoc = (RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X827FOSocRow)dr;
            dsTmpTraSC.X827FOSocDataTable dt827FOSoc = _dsTmpTraSC.X827FOSoc;
            Serv_Persistenza.ds760_027 ds760_027 = new Serv_Persistenza.ds760_027();
            Serv_Persistenza.ds760_027._760_027Row dr760_027;
            DataRow[] drChildren;
            Serv_Persistenza.ds760_027._760_027DataTable dt760_027 = ds760_027._760_027;

            // recupero il 027
            _PrepareCondition(ds760_027._760_027.TableName, out conds, out strWhere);
            // The 027 row is found and built the same way as the 029 row in _SezOper_S, with "027"
            // as its custom key.
            ds760_027 = (Serv_Persistenza.ds760_027)_objDsContanier.Load(ds760_027, ds760_027._760_027.TableName, conds, strWhere, out drChildren, true);
            if (drChildren == null || drChildren.Length == 0)
            {
                dr760_027 = ds760_027._760_027.New_760_027Row();
                dr760_027.ChiavePadre = _drAnagragrafica760.KeyDic;
                dr760_027.ChiaveCustom = "027";
                dr760_027.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                // Sys_NumDic comes from parsing the registry key, so a key that is not numeric
                // throws here as well.
                dr760_027.Sys_NumDic = Int32.Parse(dr760_027.ChiavePadre);
                dr760_027.AreaUpd = false;
            }
            else
                dr760_027 = (Serv_Persistenza.ds760_027._760_027Row)drChildren[0];

            // The handler wraps the field copies, as in _SezOper_S.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr760_027);
            bool bol2022 = false;
            // Years are chosen as in _SezOper_S, but no income total is kept, so Rip_Bil on the
            // 027 row is never changed here.
            switch (C.ValShort(dr827FOSoc.X827_A_TipoTras))
            {
                case 0:
                    break;
                case 1:
                    bol2022 = true;
                    break;
                case 2:
                    // The 2020 and 2021 columns are copied only when this is not a conversion, or
                    // when it is a conversion from a telematic file.
                    if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
                    {
                        dr760_027.A2020_GG = C.ValShort(dr827FOSoc.X827_A2020_GG);
                        dr760_027.A2020_Beni = C.ValLong(dr827FOSoc.X827_A2020_Beni.ToString());
                        dr760_027.A2020_Imm = C.ValLong(dr827FOSoc.X827_A2020_Imm.ToString());
                        dr760_027.A2020_ImmA10 = C.ValLong(dr827FOSoc.X827_A2020_ImmA10.ToString());
                        dr760_027.A2020_ImmAb = C.ValLong(dr827FOSoc.X827_A2020_ImmAb.ToString());
                        dr760_027.A2020_Altre = C.ValLong(dr827FOSoc.X827_A2020_Altre.ToString());
                        dr760_027.A2020_Comuni = C.ValLong(dr827FOSoc.X827_A2020_Comuni.ToString());
                        dr760_027.A2020_Ricavi = C.ValLong(dr827FOSoc.X827_A2020_Ricavi.ToString());
                        dr760_027.A2020_IncRim = C.ValLong(dr827FOSoc.X827_A2020_IncRim.ToString());
                        dr760_027.A2020_Prov = C.ValLong(dr827FOSoc.X827_A2020_Prov.ToString());

                        dr760_027.A2021_GG = C.ValShort(dr827FOSoc.X827_A2021_GG);
                        dr760_027.A2021_Beni = C.ValLong(dr827FOSoc.X827_A2021_Beni.ToString());
                        dr760_027.A2021_Imm = C.ValLong(dr827FOSoc.X827_A2021_Imm.ToString());
                        dr760_027.A2021_ImmA10 = C.ValLong(dr827FOSoc.X827_A2021_ImmA10.ToString());
                        dr760_027.A2021_ImmAb = C.ValLong(dr827FOSoc.X827_A2021_ImmAb.ToString());
                        dr760_027.A2021_Altre = C.ValLong(dr827FOSoc.X827_A2021_Altre.ToString());
                        dr760_027.A2021_Comuni = C.ValLong(dr827FOSoc.X827_A2021_Comuni.ToString());
                        dr760_027.A2021_Ricavi = C.ValLong(dr827FOSoc.X827_A2021_Ricavi.ToString());
                        dr760_027.A2021_IncRim = C.ValLong(dr827FOSoc.X827_A2021_IncRim.ToString());
                        dr760_027.A2021_Prov = C.ValLong(dr827FOSoc.X827_A2021_Prov.ToString());
                    }
                    bol2022 = true;
                    break;
                default:
                    break;
            }

            // 2022 is copied for transfer types 1 and 2.
            if (bol2022)
            {
                dr760_027.A2022_GG = C.ValShort(dr827FOSoc.X827_A2022_GG);
                dr760_027.A2022_Beni = C.ValLong(dr827FOSoc.X827_A2022_Beni.ToString());
                dr760_027.A2022_Imm = C.ValLong(dr827FOSoc.X827_A2022_Imm.ToString());
                dr760_027.A2022_ImmA10 = C.ValLong(dr827FOSoc.X827_A2022_ImmA10.ToString());
                dr760_027.A2022_ImmAb = C.ValLong(dr827FOSoc.X827_A2022_ImmAb.ToString());
                dr760_027.A2022_Altre = C.ValLong(dr827FOSoc.X827_A2022_Altre.ToString());
                dr760_027.A2022_Comuni = C.ValLong(dr827FOSoc.X827_A2022_Comuni.ToString());
                dr760_027.A2022_Ricavi = C.ValLong(dr827FOSoc.X827_A2022_Ricavi.ToString());
                dr760_027.A2022_IncRim = C.ValLong(dr827FOSoc.X827_A2022_IncRim.ToString());
                dr760_027.A2022_Prov = C.ValLong(dr827FOSoc.X827_A2022_Prov.ToString());
            }

            // A new 027 row with AreaUpd still false is left detached and is never stored.
            if (dr760_027.AreaUpd)
            {
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr760_027.Provenienza = 2;
                if (dr760_027.RowState == DataRowState.Detached)
                    ds760_027._760_027.Add_760_027Row(dr760_027);

                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr760_027.ForzaQuadroSocNoOp, ds760_027);

                // E_RichSocNoOp is marked here, while the S section marks S_RichSocNoOp. The other
                // flags are the same in both sections.
                _drQuadriCompilati760.E_RichSocNoOp = "X";
                _drQuadriCompilati760.CompRedditi = "X";
                _drQuadriCompilati760.Ricalcola760 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            // The handler is removed on both paths, whether or not the row was stored.
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr760_027);
            // The data checklist is written whether or not the 027 row was stored.
            _WriteDataChkListContab();
        }
        #endregion

        #region Quadri
        /// <summary>Quadro rx</summary>
        /// <param name="dr">dr x834</param>
        private void _QuaRX(DataRow dr)
        {

            // The row must be an X834RXQua row, or the cast throws.
            RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X834RXQuaRow dr834RxQua = (RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X834RXQuaRow)dr;
            // CompVO takes the value Tracont.OkBarr returns for the source field.
            _drQuadriCompilati760.CompVO = Tracont.OkBarr(dr834RxQua.X834_CompVO);
            // The three checklist fields act as one choice: "yes" gets "X" and the other two are
            // blanked, so only one shows as marked.
            _drQuadriCompilati760.ChkLst_TraIvaYes = "X";
            _drQuadriCompilati760.ChkLst_TraIvaNo = " ";
            _drQuadriCompilati760.ChkLst_TraIvaUnNec = " ";
            // The date and time of this change come from the current clock through C.RetCurDate
            // and C.RetCurTime, so each call overwrites the earlier stamp.
            _drQuadriCompilati760.DatVarTraIva = C.RetCurDate();
            _drQuadriCompilati760.OraVarTraIva = C.RetCurTime();
        }
        #endregion
    }
}
