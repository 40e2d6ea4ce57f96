/*
 * Copies values from one row of the X802RFSoc temporary table into the declaration's section rows
 * 063, 302, 092 and 280, one method per section. Each method first gets its target row: either the
 * caller passes it in, or it is loaded through _PrepareConditionSon and _objDsContanier.Load, or
 * it is created detached. Around the field copies, each method attaches the ColorId change handler
 * and creates a shadow. If both the row's AreaUpd and _bolWriteQua are true, it adds any detached
 * rows to their tables, runs the forcing check, marks _drQuadriCompilati760 and refreshes the
 * checklist. If _bolWriteQua is false, it rolls back modified values and restores the shadow.
 * Every method ends by closing the shadow and then removing the handler.
 */
using RALNELIA.Framework.CS.Base.Serv_Utility;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Serv_DefBase;
using System.Data;
using Bridator.p760.Base.Serv_Persistenza;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    #region DoapTra760

    public partial class DoapTra760
    {
        #region _WriteRSEnc

        /// <summary>
        /// Fills the caller's dr063, which may be detached or already in ds063, and never loads it
        /// itself. It follows the same handler, shadow and write-gate sequence as the other three
        /// methods.
        /// </summary>
        private void _WriteRSEnc(ds760_063 ds063, ds760_063._760_063Row dr063, dsTmpTraSC.X802RFSocRow drX802, dsTmpTraSC.X802RFSocDataTable dtX802, string strBil, string strProsp)
        {
            //add handler 
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr063);
            _objTrasferimentiEventHandler.ColorId.CreateShadow();

            //campi da tabella
            dr063.S92ImmImmat = OkCampoLong(drX802, dtX802.X802_S92ImmImmatColumn);
            dr063.S93_c1FdoAmmort = OkCampoLong(drX802, dtX802.X802_S93_c1FdoAmmortColumn);
            dr063.S93_c2ImmMat = OkCampoLong(drX802, dtX802.X802_S93_c2ImmMatColumn);
            dr063.S94ImmFin = OkCampoLong(drX802, dtX802.X802_S94ImmFinColumn);
            dr063.S95Rimanenze = OkCampoLong(drX802, dtX802.X802_S95RimanenzeColumn);
            dr063.S96CrClienti = OkCampoLong(drX802, dtX802.X802_S96CrClientiColumn);
            dr063.S97AltriCred = OkCampoLong(drX802, dtX802.X802_S97AltriCredColumn);
            dr063.S98AttFinNoImm = OkCampoLong(drX802, dtX802.X802_S98AttFinNoImmColumn);
            dr063.S99DispLiq = OkCampoLong(drX802, dtX802.X802_S99DispLiqColumn);
            dr063.S100RatRiscAtt = OkCampoLong(drX802, dtX802.X802_S100RatRiscAttColumn);
            dr063.PNDaContab = OkCampoLong(drX802, dtX802.X802_PNDaContabColumn);
            dr063.S103FdoRisc = OkCampoLong(drX802, dtX802.X802_S103FdoRiscColumn);
            dr063.S104TFR = OkCampoLong(drX802, dtX802.X802_S104TFRColumn);
            dr063.S105DebEntro12 = OkCampoLong(drX802, dtX802.X802_S105DebEntro12Column);
            dr063.S106DebOltre12 = OkCampoLong(drX802, dtX802.X802_S106DebOltre12Column);
            dr063.S107DebFor = OkCampoLong(drX802, dtX802.X802_S107DebForColumn);
            dr063.S108AltriDeb = OkCampoLong(drX802, dtX802.X802_S108AltriDebColumn);
            dr063.S109RatRiscPass = OkCampoLong(drX802, dtX802.X802_S109RatRiscPassColumn);
            dr063.S111Ric = OkCampoLong(drX802, dtX802.X802_S111RicColumn);
            dr063.S112_c1CostiDip = OkCampoLong(drX802, dtX802.X802_S112_c1CostiDipColumn);
            dr063.S112_c2Costi = OkCampoLong(drX802, dtX802.X802_S112_c2CostiColumn);

            //plusvalenze
            dr063.S14_c1Num = OkCampoShort(drX802, dtX802.X802_S77Numc1Column);
            dr063.S142_c2Imp = OkCampoLong(drX802, dtX802.X802_S77Impc2Column);
            dr063.S14_c3Num = OkCampoShort(drX802, dtX802.X802_S77Numc3Column);
            dr063.S143_c4Imp = OkCampoLong(drX802, dtX802.X802_S77Impc4Column);
            dr063.S15_c1Num = OkCampoShort(drX802, dtX802.X802_S78Numc1Column);
            dr063.S15_c2Imp = OkCampoLong(drX802, dtX802.X802_S78Impc2Column);
            dr063.S15_c3Num = OkCampoShort(drX802, dtX802.X802_S78Numc3Column);
            dr063.S15_c4Imp = OkCampoLong(drX802, dtX802.X802_S78Impc4Column);

            //bilancio xbrl e forza quadro
            dr063.S12BarA = OkCampoString(drX802, dtX802.X802_S106BarAColumn);
            dr063.S12BarB = OkCampoString(drX802, dtX802.X802_S106BarBColumn);
            dr063.S12BarC = OkCampoString(drX802, dtX802.X802_S106BarCColumn);
            //IMPORTANTE
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;   //sospendo la disabilitazione del button
            // S12Doc, S12CompPos, S12CompNeg and, where applicable, S144VarCritVal are the only
            // assignments made while SuspendHandler is true.
            dr063.S12Doc = OkCampoString(drX802, dtX802.X802_S106c2Column);
            dr063.S12CompPos = OkCampoLong(drX802, dtX802.X802_S106c3Column);
            dr063.S12CompNeg = OkCampoLong(drX802, dtX802.X802_S106c4Column);
            //variazioni critiche consistenza
            if ((dr063.RowState == DataRowState.Detached) || (drX802.X802_TraVariazione))
                dr063.S144VarCritVal = OkCampoString(drX802, dtX802.X802_S280VariazioneColumn);
            //IMPORTANTE
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;   //riabilito il button

            //plusvalenze ADL
            dr063.S142_c2Imp = OkCampoLong(drX802, dtX802.X802_S143MinusvalenzeColumn);
            dr063.S143_c2Imp = OkCampoLong(drX802, dtX802.X802_S144Minusvalenze1Column);

            //minusvalenze  ADL
            dr063.S143_c4Imp = OkCampoLong(drX802, dtX802.X802_S144Minusvalenze2Column);

            //ADL dividendi
            dr063.S143_c5Imp = OkCampoLong(drX802, dtX802.X802_S144Dividendi2Column);

            //attivita prevalente
            dr063.S290PerPres = OkCampoLong(drX802, dtX802.X802_S290PerPresColumn);
            
            // Both conditions are checked after every field has been copied, so the copy itself
            // takes place whatever their values.
            if (dr063.AreaUpd && _bolWriteQua)
            {
                // Only a Detached row is added. DataRowCollection.Add throws ArgumentException for
                // a row that already belongs to a table.
                if (dr063.RowState == DataRowState.Detached) ds063._760_063.Add_760_063Row(dr063);

                // This section passes its ForzaDati field to the forcing check, as section 280
                // does; sections 302 and 092 pass ForzaQuadro instead.
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr063.ForzaDati, ds063);

                // Unlike the other three methods, this one marks E_RichProOneri without checking
                // SocEnte, and it does not call _AggDatiUltVarQuaRERFRG.
                _drQuadriCompilati760.E_RichProOneri = "X"; //cambia quadro
                _drQuadriCompilati760.CompRedditi = "X"; //cambia quadro
                _drQuadriCompilati760.Ricalcola760 = "X";
                // _shrmTipoDich is updated before _WriteChkListContab runs, on every write path.
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            // RejectChanges puts back the original values of a Modified row and marks it
            // Unchanged; Detached and Added rows are not touched here. When _bolWriteQua is true
            // but AreaUpd is false, neither this nor RestoreShadow runs, so the copied values stay
            // on an existing row.
            if (!_bolWriteQua && dr063.RowState == DataRowState.Modified) dr063.RejectChanges();

            // RestoreShadow comes after the row rollback, and only on the path where nothing is
            // written.
            if (!_bolWriteQua) _objTrasferimentiEventHandler.ColorId.RestoreShadow();

            // CloseShadow runs on both paths, so every CreateShadow above is matched.
            _objTrasferimentiEventHandler.ColorId.CloseShadow();

            // The handler is removed last, after all changes to dr063, including any rollback,
            // have been made.
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr063);

        }


        #endregion





        #region _ErogazioniLiberali

        /// <summary>
        /// Loads the 302 child row or creates it, copies the values, and adds it together with any
        /// detached 072 and 039 rows to their tables when the write gate passes.
        /// </summary>
        private void _ErogazioniLiberali(ds760_072 ds072, ds760_072._760_072Row dr072, ds760_039 ds039, ds760_039._760_039Row dr039, dsTmpTraSC.X802RFSocRow drX802, dsTmpTraSC.X802RFSocDataTable dtX802)
        {
            // The Conditions instance created here is replaced by the out argument of
            // _PrepareConditionSon.
            Conditions dc = new Conditions();
            string strKeyDic;
            ds760_302 ds302 = new ds760_302();
            ds760_302._760_302DataTable dt302 = ds302._760_302;
            DataRow[] ldrSon;
            _PrepareConditionSon(ds302._760_302.TableName, out dc, out strKeyDic);
            // Load receives ds302 and returns a dataset, which is cast back to ds760_302; the
            // matching rows come back through ldrSon.
            ds302 = (ds760_302)_objDsContanier.Load(ds302, ds302._760_302.TableName, dc, strKeyDic, out ldrSon, false);

            ds760_302._760_302Row dr302;

            // A null or empty result means a new row is built. Otherwise only the first matching
            // row is used and any further rows are left as they are.
            if (ldrSon == null || ldrSon.Length == 0)
            {
                dr302 = ds302._760_302.New_760_302Row();

                // The new row takes its parent key and archive number from _drAnagragrafica760,
                // with fixed custom keys "072" and "302".
                dr302.ChiavePadreDic = _drAnagragrafica760.KeyDic;
                dr302.ChiavePadreCustom = "072";
                dr302.ChiaveCustom = "302";
                dr302.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                // int.Parse throws FormatException if KeyDic is not numeric text; for example,
                // KeyDic "42" gives Sys_NumDic 42.
                dr302.Sys_NumDic = int.Parse(dr302.ChiavePadreDic);

                // A new row starts with AreaUpd false, and nothing in this method sets it to true.
                // The row is therefore added to its table only if AreaUpd is true by the time of
                // the write check.
                dr302.AreaUpd = false;
            }
            else
                dr302 = (ds760_302._760_302Row)ldrSon[0];

            //add handler 
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr302);
            _objTrasferimentiEventHandler.ColorId.CreateShadow();

            //campi erogazioni liberali
            dr302.TotaleErog = OkCampoLong(drX802, dtX802.X802_TotaleErogColumn);
            dr302.ErogLibLettA = OkCampoLong(drX802, dtX802.X802_ErogLibLettAColumn);
            dr302.ErogLibLettB = OkCampoLong(drX802, dtX802.X802_ErogLibLettBColumn);
            dr302.ErogLibLettD = OkCampoLong(drX802, dtX802.X802_ErogLibLettDColumn);
            dr302.ErogLibLettG = OkCampoLong(drX802, dtX802.X802_ErogLibLettGColumn);
            dr302.ErogLibLettH = OkCampoLong(drX802, dtX802.X802_ErogLibLettHColumn);
            dr302.ErogLibLettO = OkCampoLong(drX802, dtX802.X802_ErogLibLettOColumn);
            dr302.ErogLibLettO_ter = OkCampoLong(drX802, dtX802.X802_ErogLibLettO_terColumn);
            dr302.ErogLibLettDed = OkCampoLong(drX802, dtX802.X802_ErogLibLettDedColumn);
            dr302.ErogLib17bis = OkCampoLong(drX802, dtX802.X802_ErogLib17bisColumn);

            if (dr302.AreaUpd && _bolWriteQua)
            {
                // SocEnte 0 selects the branch that also adds a detached dr039 and marks S_RichF;
                // any other value adds only dr072 and marks E_RichF.
                if (_drAnagragrafica760.SocEnte == 0)
                {
                    // The child row is added before its detached parents dr072 and dr039.
                    if (dr302.RowState == DataRowState.Detached) ds302._760_302.Add_760_302Row(dr302);
                    if (dr072.RowState == DataRowState.Detached)
                    {
                        dr072.AreaUpd = true; //lo forzo nel caso sia un database che non ha l'UTE
                        ds072._760_072.Add_760_072Row(dr072);
                    }
                    if (dr039.RowState == DataRowState.Detached)
                    {
                        dr039.AreaUpd = true; //lo forzo nel caso sia un database che non ha l'UTE
                        ds039._760_039.Add_760_039Row(dr039);
                    }
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr302.ForzaQuadro, ds302); //se ho forzato quadro lascia forzatura solo su risultato di esercizio
                    _drQuadriCompilati760.S_RichF = "X";
                }
                else
                {
                    if (dr302.RowState == DataRowState.Detached) ds302._760_302.Add_760_302Row(dr302);
                    if (dr072.RowState == DataRowState.Detached)
                    {
                        dr072.AreaUpd = true; //lo forzo nel caso sia un database che non ha l'UTE
                        ds072._760_072.Add_760_072Row(dr072);
                    }
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr302.ForzaQuadro, ds302);
                    _drQuadriCompilati760.E_RichF = "X";
                }

                // These marks and calls are common to both SocEnte branches and run only when the
                // write gate passes.
                _drQuadriCompilati760.CompRedditi = "X"; //cambia quadro
                _drQuadriCompilati760.Ricalcola760 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
                // _AggDatiUltVarQuaRERFRG runs after _WriteChkListContab.
                _AggDatiUltVarQuaRERFRG();
            }
            // As in the other methods, a 302 row created above is still Detached here and is
            // simply dropped when nothing is written.
            if (!_bolWriteQua && dr302.RowState == DataRowState.Modified) dr302.RejectChanges();


            if (!_bolWriteQua) _objTrasferimentiEventHandler.ColorId.RestoreShadow();

            _objTrasferimentiEventHandler.ColorId.CloseShadow();

            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr302);
        }

        #endregion


        #region  _DettaglioCooperative

        /// <summary>
        /// Same load, create, copy and write pattern as _ErogazioniLiberali, applied to section 092
        /// with custom keys "072" and "092".
        /// </summary>
        private void _DettaglioCooperative(ds760_072 ds072, ds760_072._760_072Row dr072, ds760_039 ds039, ds760_039._760_039Row dr039, dsTmpTraSC.X802RFSocRow drX802, dsTmpTraSC.X802RFSocDataTable dtX802)
        {
            Conditions dc = new Conditions();
            string strKeyDic;
            ds760_092 ds092 = new ds760_092();
            ds760_092._760_092DataTable dt092 = ds092._760_092;
            DataRow[] ldrSon;
            _PrepareConditionSon(ds092._760_092.TableName, out dc, out strKeyDic);
            ds092 = (ds760_092)_objDsContanier.Load(ds092, ds092._760_092.TableName, dc, strKeyDic, out ldrSon, false);

            ds760_092._760_092Row dr092;

            if (ldrSon == null || ldrSon.Length == 0)
            {
                dr092 = ds092._760_092.New_760_092Row();

                dr092.ChiavePadreDic = _drAnagragrafica760.KeyDic;
                dr092.ChiavePadreCustom = "072";
                dr092.ChiaveCustom = "092";
                dr092.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                // For example, KeyDic "7" gives Sys_NumDic 7; non-numeric text throws
                // FormatException.
                dr092.Sys_NumDic = int.Parse(dr092.ChiavePadreDic);
                dr092.AreaUpd = false;
            }
            else
                dr092 = (ds760_092._760_092Row)ldrSon[0];

            //add handler 
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr092);
            _objTrasferimentiEventHandler.ColorId.CreateShadow();

            // All seven cooperative fields are copied through OkCampoLong.
            dr092.IrapCorr_Coop = OkCampoLong(drX802, dtX802.X802_IrapCorr_CoopColumn);
            dr092.IresCorr_Coop = OkCampoLong(drX802, dtX802.X802_IresCorr_CoopColumn);
            dr092.IresDif_Coop = OkCampoLong(drX802, dtX802.X802_IresDif_CoopColumn);
            dr092.IresAnt_Coop = OkCampoLong(drX802, dtX802.X802_IresAnt_CoopColumn);
            dr092.IrapInd_Coop = OkCampoLong(drX802, dtX802.X802_IrapInd_CoopColumn);
            dr092.RivalSoc_Coop = OkCampoLong(drX802, dtX802.X802_RivalSoc_CoopColumn);
            dr092.SommeRist_Coop = OkCampoLong(drX802, dtX802.X802_SommeRist_CoopColumn);

            // With AreaUpd false on a newly created row, this block is skipped and the row is
            // never added to ds092.
            if (dr092.AreaUpd && _bolWriteQua)
            {
                if (_drAnagragrafica760.SocEnte == 0)
                {
                    if (dr092.RowState == DataRowState.Detached) ds092._760_092.Add_760_092Row(dr092);
                    if (dr072.RowState == DataRowState.Detached)
                    {
                        dr072.AreaUpd = true; //lo forzo nel caso sia un database che non h l'UTE
                        ds072._760_072.Add_760_072Row(dr072);
                    }
                    if (dr039.RowState == DataRowState.Detached)
                    {
                        dr039.AreaUpd = true; //lo forzo nel caso sia un database che non h l'UTE
                        ds039._760_039.Add_760_039Row(dr039);
                    }
                    // Section 092 passes ForzaQuadro to the forcing check.
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr092.ForzaQuadro, ds092); //se ho forzato quadro lascia forzatura solo su risultato di esercizio
                    _drQuadriCompilati760.S_RichF = "X";
                }
                else
                {
                    if (dr092.RowState == DataRowState.Detached) ds092._760_092.Add_760_092Row(dr092);
                    if (dr072.RowState == DataRowState.Detached)
                    {
                        dr072.AreaUpd = true; //lo forzo nel caso sia un database che non h l'UTE
                        ds072._760_072.Add_760_072Row(dr072);
                    }
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr092.ForzaQuadro, ds092);
                    _drQuadriCompilati760.E_RichF = "X";
                }

                _drQuadriCompilati760.CompRedditi = "X"; //cambia quadro
                _drQuadriCompilati760.Ricalcola760 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
                _AggDatiUltVarQuaRERFRG();
            }
            // Only a Modified row is rolled back; a row that was created and never added is
            // discarded when the method returns.
            if (!_bolWriteQua && dr092.RowState == DataRowState.Modified) dr092.RejectChanges();

            if (!_bolWriteQua) _objTrasferimentiEventHandler.ColorId.RestoreShadow();

            _objTrasferimentiEventHandler.ColorId.CloseShadow();

            // Teardown mirrors the setup at the top, in reverse order.
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr092);
        }

        #endregion


        #region _AltriDatiContabiliStudi

        /// <summary>
        /// Same pattern again for section 280, custom keys "072" and "280", with the widest field
        /// set and one conditional group.
        /// </summary>
        private void _AltriDatiContabiliStudi(ds760_072 ds072, ds760_072._760_072Row dr072, ds760_039 ds039, ds760_039._760_039Row dr039, dsTmpTraSC.X802RFSocRow drX802, dsTmpTraSC.X802RFSocDataTable dtX802)
        {
            Conditions dc = new Conditions();
            string strKeyDic;
            ds760_280 ds280 = new ds760_280();
            ds760_280._760_280DataTable dt280 = ds280._760_280;
            DataRow[] ldrSon;
            _PrepareConditionSon(ds280._760_280.TableName, out dc, out strKeyDic);
            ds280 = (ds760_280)_objDsContanier.Load(ds280, ds280._760_280.TableName, dc, strKeyDic, out ldrSon, false);

            ds760_280._760_280Row dr280;

            if (ldrSon == null || ldrSon.Length == 0)
            {
                dr280 = ds280._760_280.New_760_280Row();

                dr280.ChiavePadreDic = _drAnagragrafica760.KeyDic;
                dr280.ChiavePadreCustom = "072";
                dr280.ChiaveCustom = "280";
                dr280.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                dr280.Sys_NumDic = int.Parse(dr280.ChiavePadreDic);

                dr280.AreaUpd = false;
            }
            else
                dr280 = (ds760_280._760_280Row)ldrSon[0];

            //add handler 
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr280);
            _objTrasferimentiEventHandler.ColorId.CreateShadow();

            //campi altri dati conbtabili e studi settore
            dr280.FlagCassa = Tracont.OkBarr(drX802.X802_FlagCassa);
            // The four CompPosZ90x values are read through their typed properties, turned into
            // text with ToString, and parsed back by Calcoli.ValLong.
            dr280.CompPosZ901 = Calcoli.ValLong(drX802.X802_CompPosZ901.ToString());
            dr280.CompPosZ902 = Calcoli.ValLong(drX802.X802_CompPosZ902.ToString());
            dr280.CompPosZ903 = Calcoli.ValLong(drX802.X802_CompPosZ903.ToString());
            dr280.CompPosZ904 = Calcoli.ValLong(drX802.X802_CompPosZ904.ToString());

            dr280.Ricavi = OkCampoLong(drX802, dtX802.X802_RicaviColumn);
            dr280.RicaviLettF = OkCampoLong(drX802, dtX802.X802_RicaviLettFColumn);
            dr280.AltriProvRic = OkCampoLong(drX802, dtX802.X802_AltriProvRicColumn);
            dr280.IncrLavInt = OkCampoLong(drX802, dtX802.X802_IncrLavIntColumn);
            dr280.AltriCompPosImp = OkCampoLong(drX802, dtX802.X802_AltriCompPosImpColumn);
            dr280.RicAggioFisso = OkCampoLong(drX802, dtX802.X802_RicAggioFissoColumn);
            dr280.EsIniAggFisso = OkCampoLong(drX802, dtX802.X802_EsIniAggFissoColumn);
            dr280.RimFinAggFisso = OkCampoLong(drX802, dtX802.X802_RimFinAggFissoColumn);
            dr280.CostiAggFisso = OkCampoLong(drX802, dtX802.X802_CostiAggFissoColumn);
            dr280.BeniDistrAggio = OkCampoLong(drX802, dtX802.X802_BeniDistrAggioColumn);
            dr280.EsIniMerci_Tot = OkCampoLong(drX802, dtX802.X802_EsIniMerci_TotColumn);

            dr280.RimFinMerci_Tot = OkCampoLong(drX802, dtX802.X802_RimFinMerci_TotColumn);
            dr280.CostiMatPrime = OkCampoLong(drX802, dtX802.X802_CostiMatPrimeColumn);
            dr280.CostiProdServ = OkCampoLong(drX802, dtX802.X802_CostiProdServColumn);
            dr280.ContrAmmSoci = OkCampoLong(drX802, dtX802.X802_ContrAmmSociColumn);
            dr280.AltriCostiServ = OkCampoLong(drX802, dtX802.X802_AltriCostiServColumn);
            dr280.LeasingBeniMob = OkCampoLong(drX802, dtX802.X802_LeasingBeniMobColumn);
            dr280.GodBMobNoFin = OkCampoLong(drX802, dtX802.X802_GodBMobNoFinColumn);
            dr280.CanoniB_Strum = OkCampoLong(drX802, dtX802.X802_CanoniB_StrumColumn);
            dr280.AltriCostiGodBeni = OkCampoLong(drX802, dtX802.X802_AltriCostiGodBeniColumn);
            dr280.AltreSpProfEst = OkCampoLong(drX802, dtX802.X802_AltreSpProfEstColumn);

            dr280.AltreSpCoCoCo = OkCampoLong(drX802, dtX802.X802_AltreSpCoCoCoColumn);
            dr280.AltreSpLavDip = OkCampoLong(drX802, dtX802.X802_AltreSpLavDipColumn);
            dr280.AmmBeniStrum = OkCampoLong(drX802, dtX802.X802_AmmBeniStrumColumn);
            dr280.SpBeni516Euro = OkCampoLong(drX802, dtX802.X802_SpBeni516EuroColumn);
            dr280.AltreQuoteAmm = OkCampoLong(drX802, dtX802.X802_AltreQuoteAmmColumn);
            dr280.Accantonamenti = OkCampoLong(drX802, dtX802.X802_AccantonamentiColumn);
            dr280.AbRivisteGiornali = OkCampoLong(drX802, dtX802.X802_AbRivisteGiornaliColumn);
            dr280.AssSoloLavoro = OkCampoLong(drX802, dtX802.X802_AssSoloLavoroColumn);
            dr280.Trasferimenti = OkCampoLong(drX802, dtX802.X802_TrasferimentiColumn);
            dr280.MinusvalenzeF23 = OkCampoLong(drX802, dtX802.X802_MinusvalenzeF23Column);
            dr280.AccTFRFondi = OkCampoLong(drX802, dtX802.X802_AccTFRFondiColumn);
            dr280.ImpIndirEsCorr = OkCampoLong(drX802, dtX802.X802_ImpIndirEsCorrColumn);

            dr280.ErogLibDaContab = OkCampoLong(drX802, dtX802.X802_ErogLibDaContabColumn);
            dr280.CostiEsCorr = OkCampoLong(drX802, dtX802.X802_CostiEsCorrColumn);
            dr280.AltriCompNeg = OkCampoLong(drX802, dtX802.X802_AltriCompNegColumn);
            dr280.Ind_RicAltro = OkCampoLong(drX802, dtX802.X802_Ind_RicAltroColumn);
            dr280.Ind_RicRemTit = OkCampoLong(drX802, dtX802.X802_Ind_RicRemTitColumn);
            dr280.AltroGestFin = OkCampoLong(drX802, dtX802.X802_AltroGestFinColumn);
            dr280.IntCanoniMat_Tot = OkCampoLong(drX802, dtX802.X802_IntCanoniMat_TotColumn);
            dr280.IntCanoniImm_Tot = OkCampoLong(drX802, dtX802.X802_IntCanoniImm_TotColumn);
            dr280.AltriIntOneriFin = OkCampoLong(drX802, dtX802.X802_AltriIntOneriFinColumn);
            dr280.BeniLocFin = OkCampoLong(drX802, dtX802.X802_BeniLocFinColumn);
            dr280.AltriBeniStrum = OkCampoLong(drX802, dtX802.X802_AltriBeniStrumColumn);

            dr280.EsIniOpere = OkCampoLong(drX802, dtX802.X802_EsIniOpereColumn);
            dr280.RimFinOpere = OkCampoLong(drX802, dtX802.X802_RimFinOpereColumn);
            dr280.EsenteIva = OkCampoString(drX802, dtX802.X802_EsenteIvaColumn);
            // The four fields VolAff, AltreOp, Iva and AltraIva are copied only when
            // ChkLst_TraIvaYes is not "X". Otherwise the row keeps whatever values it already had
            // for them.
            if (_drQuadriCompilati760.ChkLst_TraIvaYes != "X") {
            dr280.VolAff = OkCampoLong(drX802, dtX802.X802_VolAffColumn);
            dr280.AltreOp = OkCampoLong(drX802, dtX802.X802_AltreOpColumn);
            dr280.Iva = OkCampoLong(drX802, dtX802.X802_IvaColumn);
            dr280.AltraIva = OkCampoLong(drX802, dtX802.X802_AltraIvaColumn);
               }
            // From here on the fields are copied regardless of ChkLst_TraIvaYes.
            dr280.SplitPayment = OkCampoLong(drX802, dtX802.X802_SplitPaymentColumn);
            dr280.IvaDiCuiAnniPrec = OkCampoLong(drX802, dtX802.X802_IvaDiCuiAnniPrecColumn);
            dr280.IvaDiCuiAnnoCorr = OkCampoLong(drX802, dtX802.X802_IvaDiCuiAnnoCorrColumn);
            dr280.IvaIntrattenimento = OkCampoLong(drX802, dtX802.X802_IvaIntrattenimentoColumn);
            dr280.F32_StudiB = OkCampoLong(drX802, dtX802.X802_F32_StudiBColumn);
            dr280.F35_StudiC = OkCampoLong(drX802, dtX802.X802_F35_StudiCColumn);

            // The write check comes after every field assignment, so a row whose AreaUpd is false
            // still has bridator values changed in memory. Those changes are undone below when writing
            // is off.
            if (dr280.AreaUpd && _bolWriteQua)
            {
                // The SocEnte branch works as in the other two child sections: 0 also adds dr039
                // and marks S_RichF, any other value marks E_RichF.
                if (_drAnagragrafica760.SocEnte == 0)
                {
                    if (dr280.RowState == DataRowState.Detached) ds280._760_280.Add_760_280Row(dr280);
                    if (dr072.RowState == DataRowState.Detached)
                    {
                        dr072.AreaUpd = true; //lo forzo nel caso sia un database che non ha l'UTE
                        ds072._760_072.Add_760_072Row(dr072);
                    }
                    if (dr039.RowState == DataRowState.Detached)
                    {
                        dr039.AreaUpd = true; //lo forzo nel caso sia un database che non ha l'UTE
                        ds039._760_039.Add_760_039Row(dr039);
                    }
                    // Section 280 passes ForzaDati, not ForzaQuadro, to the forcing check.
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr280.ForzaDati, ds280); //se ho forzato quadro lascia forzatura solo su risultato di esercizio
                    _drQuadriCompilati760.S_RichF = "X";
                }
                else
                {
                    if (dr280.RowState == DataRowState.Detached) ds280._760_280.Add_760_280Row(dr280);
                    if (dr072.RowState == DataRowState.Detached)
                    {
                        dr072.AreaUpd = true; //lo forzo nel caso sia un database che non h l'UTE
                        ds072._760_072.Add_760_072Row(dr072);
                    }
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr280.ForzaDati, ds280);
                    _drQuadriCompilati760.E_RichF = "X";
                }

                _drQuadriCompilati760.CompRedditi = "X"; //cambia quadro
                _drQuadriCompilati760.Ricalcola760 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
                _AggDatiUltVarQuaRERFRG();
            }
            // On the non-writing path, any values already held by an existing row, including the
            // four conditional ones, are restored here.
            if (!_bolWriteQua && dr280.RowState == DataRowState.Modified) dr280.RejectChanges();

            if (!_bolWriteQua) _objTrasferimentiEventHandler.ColorId.RestoreShadow();

            _objTrasferimentiEventHandler.ColorId.CloseShadow();

            // The handler is detached only after the rollback and CloseShadow.
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr280);
        }

        #endregion
    }

    #endregion

}
