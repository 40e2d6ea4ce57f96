/*
 * Builds and updates the front-page records of a declaration from one imported X801 anagraphic
 * row. _Fronte creates new rows in tables 001, 088 and 100 under a given declaration key. It also
 * adds a new row to each of six further tables loaded through _objDsContanier, then copies the
 * source fields into the 001 and 088 rows. _VarFro instead rewrites, on the rows already current,
 * only the sections whose variation flag is set. Both wrap their writes between
 * ColorId.AddEventHandler and RemoveEventHandler on the 001 and 088 rows. The checklist helpers
 * fill the 088 flags in a fixed order: defaults first, then overrides that depend on values copied
 * earlier.
 */
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_NLog;
using Bridator.p760.Base.Serv_Persistenza;
using RALNELIA.Framework.CS.Base.Serv_Utility;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using System;
using System.Data;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        /// <summary>
        /// Creates a declaration from scratch for key strKeyDic and fills it from dr801; every
        /// child row gets strKeyDic as ChiavePadre and _strNumArc760 as archive number.
        /// </summary>
        private void _Fronte(RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X801AnagraRow dr801, string strKeyDic)
        {
            // Shared by all six loads below; each _PrepareCondition call overwrites both before
            // the next Load uses them.
            Conditions cond760;
            string strSort760;

            // 001
            Bridator.p760.Base.Serv_Persistenza.dsAnagrafica760._760_001Row dr001 = dsAnagrafica760._760_001.New_760_001Row();
            // Row 001 is keyed by KeyDic, while every other row points back to it through
            // ChiavePadre.
            dr001.KeyDic = strKeyDic;
            dr001.Sys_NumArc = _strNumArc760;
            dsAnagrafica760._760_001.Add_760_001Row(dr001);

            // 088
            Bridator.p760.Base.Serv_Persistenza.dsAnagrafica760._760_088Row dr088 = dsAnagrafica760._760_088.New_760_088Row();
            dr088.ChiavePadre = strKeyDic;
            dr088.ChiaveCustom = "088";
            dr088.Sys_NumArc = _strNumArc760;
            // Int32.Parse requires strKeyDic to be an integer string: "42" gives Sys_NumDic 42,
            // while a non-numeric key throws FormatException here, before rows 088 and 100 are
            // added.
            dr088.Sys_NumDic = Int32.Parse(dr088.ChiavePadre);
            dsAnagrafica760._760_088.Add_760_088Row(dr088);

            // 100
            Bridator.p760.Base.Serv_Persistenza.dsAnagrafica760._760_100Row dr100 = dsAnagrafica760._760_100.New_760_100Row();
            dr100.ChiavePadre = strKeyDic;
            dr100.ChiaveCustom = "100";
            dr100.Sys_NumArc = _strNumArc760;
            dr100.Sys_NumDic = Int32.Parse(dr100.ChiavePadre);
            dsAnagrafica760._760_100.Add_760_100Row(dr100);

            // Called only after the three Add calls, with the same key and archive number given to
            // those rows.
            _SetCurrRecordsAna(dsAnagrafica760, dr001.KeyDic, _strNumArc760);
            // DichCorr is set before the loads below run.
            _objDsContanier.DichCorr = dr001.KeyDic;

            // 005 - progressivo pagamento, perdite a nuovo e posizioni speciali - quadro "IRAP Residente"
            ds760_005 ds760_005_tmp = new ds760_005();
            _PrepareCondition(ds760_005_tmp._760_005.TableName, out cond760, out strSort760);
            Bridator.p760.Base.Serv_Persistenza.ds760_005._760_005Row dr005;
            DataRow[] dr760005;
            // Load returns a dataset that replaces the temporary one, and the cast requires it to
            // be a ds760_005; the new row is then added to that returned dataset, not to the empty
            // one created above.
            ds760_005_tmp = (ds760_005)_objDsContanier.Load(ds760_005_tmp, ds760_005_tmp._760_005.TableName, cond760, strSort760, out dr760005, true);
            dr005 = ds760_005_tmp._760_005.New_760_005Row();
            dr005.ChiavePadre = strKeyDic;
            dr005.ChiaveCustom = "005";
            dr005.Sys_NumArc = _strNumArc760;
            dr005.Sys_NumDic = Int32.Parse(dr005.ChiavePadre);
            ds760_005_tmp._760_005.Add_760_005Row(dr005);

            // 027 - Precedenti Dichiarazioni CNM
            ds760_027 ds760_027_tmp = new ds760_027();
            _PrepareCondition(ds760_027_tmp._760_027.TableName, out cond760, out strSort760);
            Bridator.p760.Base.Serv_Persistenza.ds760_027._760_027Row dr027;
            DataRow[] dr760027;
            // Same pattern as table 005: prepare condition, load, then append one new row with
            // this declaration's keys.
            ds760_027_tmp = (ds760_027)_objDsContanier.Load(ds760_027_tmp, ds760_027_tmp._760_027.TableName, cond760, strSort760, out dr760027, true);
            dr027 = ds760_027_tmp._760_027.New_760_027Row();
            dr027.ChiavePadre = strKeyDic;
            dr027.ChiaveCustom = "027";
            dr027.Sys_NumArc = _strNumArc760;
            dr027.Sys_NumDic = Int32.Parse(dr027.ChiavePadre);
            ds760_027_tmp._760_027.Add_760_027Row(dr027);

            // 029 - Dati annui IVA
            ds760_029 ds760_029_tmp = new ds760_029();
            _PrepareCondition(ds760_029_tmp._760_029.TableName, out cond760, out strSort760);
            Bridator.p760.Base.Serv_Persistenza.ds760_029._760_029Row dr029;
            DataRow[] dr760029;
            // Same load-then-append pattern; the new row goes into the dataset returned by Load.
            ds760_029_tmp = (ds760_029)_objDsContanier.Load(ds760_029_tmp, ds760_029_tmp._760_029.TableName, cond760, strSort760, out dr760029, true);
            dr029 = ds760_029_tmp._760_029.New_760_029Row();
            dr029.ChiavePadre = strKeyDic;
            dr029.ChiaveCustom = "029";
            dr029.Sys_NumArc = _strNumArc760;
            dr029.Sys_NumDic = Int32.Parse(dr029.ChiavePadre);

            ds760_029_tmp._760_029.Add_760_029Row(dr029);

            // 032 - Liquidazione IVA
            ds760_032 ds760_032_tmp = new ds760_032();
            _PrepareCondition(ds760_032_tmp._760_032.TableName, out cond760, out strSort760);
            Bridator.p760.Base.Serv_Persistenza.ds760_032._760_032Row dr032;
            DataRow[] dr760032;
            // Same load-then-append pattern as the tables above.
            ds760_032_tmp = (ds760_032)_objDsContanier.Load(ds760_032_tmp, ds760_032_tmp._760_032.TableName, cond760, strSort760, out dr760032, true);
            dr032 = ds760_032_tmp._760_032.New_760_032Row();
            dr032.ChiavePadre = strKeyDic;
            dr032.ChiaveCustom = "032";
            dr032.Sys_NumArc = _strNumArc760;
            dr032.Sys_NumDic = Int32.Parse(dr032.ChiavePadre);
            ds760_032_tmp._760_032.Add_760_032Row(dr032);

            // 034 - Correttivi All'IVA
            ds760_034 ds760_034_tmp = new ds760_034();
            _PrepareCondition(ds760_034_tmp._760_034.TableName, out cond760, out strSort760);
            Bridator.p760.Base.Serv_Persistenza.ds760_034._760_034Row dr034;
            DataRow[] dr760034;
            // Same load-then-append pattern as the tables above.
            ds760_034_tmp = (ds760_034)_objDsContanier.Load(ds760_034_tmp, ds760_034_tmp._760_034.TableName, cond760, strSort760, out dr760034, true);
            dr034 = ds760_034_tmp._760_034.New_760_034Row();
            dr034.ChiavePadre = strKeyDic;
            dr034.ChiaveCustom = "034";
            dr034.Sys_NumArc = _strNumArc760;
            dr034.Sys_NumDic = Int32.Parse(dr034.ChiavePadre);
            ds760_034_tmp._760_034.Add_760_034Row(dr034);

            // 155 - Esterometro UE
            ds760_155 ds760_155_tmp = new ds760_155();
            _PrepareCondition(ds760_155_tmp._760_155.TableName, out cond760, out strSort760);
            Bridator.p760.Base.Serv_Persistenza.ds760_155._760_155Row dr155;
            DataRow[] dr760155;
            // Same load-then-append pattern; this is the last of the six loaded tables.
            ds760_155_tmp = (ds760_155)_objDsContanier.Load(ds760_155_tmp, ds760_155_tmp._760_155.TableName, cond760, strSort760, out dr760155, true);
            dr155 = ds760_155_tmp._760_155.New_760_155Row();
            dr155.ChiavePadre = strKeyDic;
            dr155.ChiaveCustom = "155";
            dr155.Sys_NumArc = _strNumArc760;
            dr155.Sys_NumDic = Int32.Parse(dr155.ChiavePadre);
            ds760_155_tmp._760_155.Add_760_155Row(dr155);

            // quadro 001 : anagrafica
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(new Bridator.Framework.Base.Serv_DefBase.DataRowBase[] { dr001, dr088 });

            string strIni = Tracont.DateTimeToString(dr801.X801_IniPer);
            string strFin = Tracont.DateTimeToString(dr801.X801_FinPer);
            // If either period date is empty, both fall back to the exercise dates. For example, a
            // set start with an empty end discards the start and takes _strIniEs and _strFinEs.
            if (String.IsNullOrEmpty(strIni) || String.IsNullOrEmpty(strFin))
            {
                dr001.IniPer = Calcoli.GiraDataGGMMAAAA(_strIniEs);
                dr001.FinPer = Calcoli.GiraDataGGMMAAAA(_strFinEs);
            }
            else
            {
                dr001.IniPer = Calcoli.GiraDataGGMMAAAA(strIni);
                dr001.FinPer = Calcoli.GiraDataGGMMAAAA(strFin);
            }
            dr001.Simulazione = Tracont.OkBarr(dr801.X801_Simulazione);
            dr001.SocEnte = Calcoli.ValShort(dr801.X801_SocEnte.ToString());
            dr001.EntiPubblici = Tracont.OkBarr(dr801.X801_EntiPubblici);

            // Leading blanks are removed, and the value is then right-padded to at least 11
            // characters; a longer code is kept whole.
            dr001.CodFis = dr801.X801_CodFis.TrimStart().PadRight(11);
            // The ColorId handler is suspended for the SubIns assignment alone and re-enabled
            // right after.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dr001.SubIns = dr801.X801_SubIns;
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

            dr001.CodAnag = dr801.X801_CodAnaEvol;
            dr001.ParIva = dr801.X801_ParIva;
            dr001.Denom1 = dr801.X801_Denom1;
            dr001.Denom2 = dr801.X801_Denom2;
            dr001.TelefonoS = dr801.X801_TelefonoS;
            dr001.Fax = dr801.X801_Fax;
            // UcaseString is turned off only around EMail so the address keeps bridator case. It is
            // then set back to true, whatever value it had before.
            dsAnagrafica760.UcaseString = false;
            dr001.EMail = dr801.X801_EMail;
            dsAnagrafica760.UcaseString = true;
            // The legal, fiscal and IRAP-residence helpers are the same ones _VarFro calls, so
            // both paths write these sections identically.
            _ScriviDatiLeg(dr001, dr801);
            _ScriviDatiFis(dr001, dr801);
            _ScriviDatiRisIrap(dr001, dr801);
            dr001.Stato = Calcoli.ValShort(dr801.X801_Stato.ToString());
            dr001.Natura = Calcoli.ValShort(dr801.X801_Natura.ToString());
            dr001.Situaz = dr801.X801_Situaz;
            dr001.SituazCM = Calcoli.ValShort(dr801.X801_SituazCM.ToString());
            dr001.FisFus = dr801.X801_FisFus.ToString();
            // As with SubIns, only the EventiEcc assignment runs with the handler suspended.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dr001.EventiEcc = Calcoli.ValShort(dr801.X801_EventiEcc.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            dr001.CanoneRAI = Calcoli.ValShort(dr801.X801_CanoneRAI.ToString());
            dr001.StatoPost = Calcoli.ValShort(dr801.X801_StatoPost.ToString());
            dr001.Onlus = Calcoli.ValShort(dr801.X801_Onlus.ToString());

            dr001.CodSetAtt = Calcoli.ValShort(dr801.X801_CodSetAtt.ToString());
            
            
            dr001.EnteAss = Tracont.OkBarr(dr801.X801_EnteAss);
            dr001.GrandiContr = Tracont.OkBarr(dr801.X801_GrandiContr);

            // Dates are stored as strings through DateTimeToString, like all other date fields on
            // row 001.
            dr001.DatAppBil = Tracont.DateTimeToString(dr801.X801_DatAppBil);
            dr001.DatTermine = Tracont.DateTimeToString(dr801.X801_DatTermine);
            
            dr001.CodFisR = dr801.X801_CodFisR;
            dr001.CognomeR = dr801.X801_CognomeR;
            dr001.NomeR = dr801.X801_NomeR;
            dr001.SessoR = dr801.X801_SessoR;
            dr001.DatNasR = Tracont.DateTimeToString(dr801.X801_DatNasR);
            dr001.CodComNasR = dr801.X801_CodComNasR;
            dr001.ComNasR = dr801.X801_ComNasR;
            dr001.ProNasR = dr801.X801_ProNasR;
            dr001.CodCarR = Calcoli.ValShort(dr801.X801_CodCarR.ToString());
            dr001.DatCarR = Tracont.DateTimeToString(dr801.X801_DatCarR);
            dr001.CodFisSocDic_IRAP = dr801.X801_CodFisSocDic_IRAP.ToString();
            // The representative's residence is written after the representative fields copied
            // above.
            _ScriviDatiRapRes(dr001, dr801);
            // The IRAP proceeding dates and NoTerm_IRAP are copied only when RipDatiIrap maps to
            // "X"; otherwise the new row keeps its defaults.
            if (Tracont.OkBarr(dr801.X801_RipDatiIrap) == "X")
            {
                dr001.DatIniProc_IRAP = Tracont.DateTimeToString(dr801.X801_DatIniProc_IRAP);
                dr001.DatFinProc_IRAP = Tracont.DateTimeToString(dr801.X801_DatFinProc_IRAP);
                dr001.NoTerm_IRAP = Tracont.OkBarr(dr801.X801_NoTerm_IRAP);
            }
                        
            // Each of the five incaricato blocks copies the same eight fields plus TipoSoggInc,
            // and each is completed by its own _ScriviDatiIncRes call further down.
            dr001.CodFisInc = dr801.X801_CodFisInc;
            dr001.CognomeInc = dr801.X801_CognomeInc;
            dr001.NomeInc = dr801.X801_NomeInc;
            dr001.SessoInc = dr801.X801_SessoInc;
            dr001.DatNasInc = Tracont.DateTimeToString(dr801.X801_DatNasInc);
            dr001.CodComNasInc = dr801.X801_CodComNasInc;
            dr001.ComNasInc = dr801.X801_ComNasInc;
            dr001.ProNasInc = dr801.X801_ProNasInc;
            dr001.TipoSoggInc = Calcoli.ValShort(dr801.X801_TipoSoggInc.ToString());

            dr001.CodFisInc2 = dr801.X801_CodFisInc2;
            dr001.CognomeInc2 = dr801.X801_CognomeInc2;
            dr001.NomeInc2 = dr801.X801_NomeInc2;
            dr001.SessoInc2 = dr801.X801_SessoInc2;
            dr001.DatNasInc2 = Tracont.DateTimeToString(dr801.X801_DatNasInc2);
            dr001.CodComNasInc2 = dr801.X801_CodComNasInc2;
            dr001.ComNasInc2 = dr801.X801_ComNasInc2;
            dr001.ProNasInc2 = dr801.X801_ProNasInc2;
            dr001.TipoSoggInc2 = Calcoli.ValShort(dr801.X801_TipoSoggInc2.ToString());

            dr001.CodFisInc3 = dr801.X801_CodFisInc3;
            dr001.CognomeInc3 = dr801.X801_CognomeInc3;
            dr001.NomeInc3 = dr801.X801_NomeInc3;
            dr001.SessoInc3 = dr801.X801_SessoInc3;
            dr001.DatNasInc3 = Tracont.DateTimeToString(dr801.X801_DatNasInc3);
            dr001.CodComNasInc3 = dr801.X801_CodComNasInc3;
            dr001.ComNasInc3 = dr801.X801_ComNasInc3;
            dr001.ProNasInc3 = dr801.X801_ProNasInc3;
            dr001.TipoSoggInc3 = Calcoli.ValShort(dr801.X801_TipoSoggInc3.ToString());

            dr001.CodFisInc4 = dr801.X801_CodFisInc4;
            dr001.CognomeInc4 = dr801.X801_CognomeInc4;
            dr001.NomeInc4 = dr801.X801_NomeInc4;
            dr001.SessoInc4 = dr801.X801_SessoInc4;
            dr001.DatNasInc4 = Tracont.DateTimeToString(dr801.X801_DatNasInc4);
            dr001.CodComNasInc4 = dr801.X801_CodComNasInc4;
            dr001.ComNasInc4 = dr801.X801_ComNasInc4;
            dr001.ProNasInc4 = dr801.X801_ProNasInc4;
            dr001.TipoSoggInc4 = Calcoli.ValShort(dr801.X801_TipoSoggInc4.ToString());

            dr001.CodFisInc5 = dr801.X801_CodFisInc5;
            dr001.CognomeInc5 = dr801.X801_CognomeInc5;
            dr001.NomeInc5 = dr801.X801_NomeInc5;
            dr001.SessoInc5 = dr801.X801_SessoInc5;
            dr001.DatNasInc5 = Tracont.DateTimeToString(dr801.X801_DatNasInc5);
            dr001.CodComNasInc5 = dr801.X801_CodComNasInc5;
            dr001.ComNasInc5 = dr801.X801_ComNasInc5;
            dr001.ProNasInc5 = dr801.X801_ProNasInc5;
            dr001.TipoSoggInc5 = Calcoli.ValShort(dr801.X801_TipoSoggInc5.ToString());
                        
            // The residence helpers run after all five blocks, once per incaricato, in order 1 to
            // 5.
            _ScriviDatiIncRes(dr001, dr801);
            _ScriviDatiIncRes2(dr001, dr801);
            _ScriviDatiIncRes3(dr001, dr801);
            _ScriviDatiIncRes4(dr001, dr801);
            _ScriviDatiIncRes5(dr001, dr801);

            // quadro 088 : quadri compilati
            _ScriviDatiStuPar(dr088, dr801);
            _ScriviIntErrCont (dr088, dr801);
            
            // Exactly one triplet is set: SocEnte "0" turns on the three S_ flags, any other value
            // turns on the E_ flags, and the other triplet is not touched.
            if (dr801.X801_SocEnte.ToString() == "0")
            {
                dr088.S_RichN = "X"; dr088.S_RichX = "X"; dr088.S_RichAcconti = "X";
            }
            else
            {
                dr088.E_RichN = "X"; dr088.E_RichX = "X"; dr088.E_RichAcconti = "X";
            }
            

            // Defaults must come first; _CalcChkLst then overwrites the CNM checklist flags that
            // the defaults set.
            _InsDatiDefaultCheckList(dr088);
            _CalcChkLst(dr088);

            // Plain string concatenation: the previous year followed by "01", and the current year
            // followed by "06".
            dr088.PeriodoUtDal = Framework.CS.Base.Serv_Utility.CommonLibrary.Ambient.Anno_Prec + "01";
            dr088.PeriodoUtAl = Framework.CS.Base.Serv_Utility.CommonLibrary.Ambient.Anno_Corr + "06";

            // quadro 100 : ultima variazione
            _AggDatiUltVarDich(dr100);


            // The handler is removed before the key fields below are set, so those two assignments
            // run without it.
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler();

            // KeyCodFis is CodFis padded to 16 plus SubIns padded to 1. For example, an
            // 11-character code and SubIns "A" give 16+1 = 17 characters; values longer than the
            // pad width are not cut.
            dr001.KeyCodFis = dr001.CodFis.PadRight(16) + dr001.SubIns.PadRight(1);
            // Denom1 is padded to 40 characters; a longer name is kept whole.
            dr001.KeyRagSoc = dr001.Denom1.PadRight(40);
        }

        /// <summary>
        /// Each flag is written only when its source maps to "X", so a blank source never clears a
        /// flag already set on dr088; the CNM flag is also limited to SocEnte "0".
        /// </summary>
        private void _ScriviIntErrCont(Bridator.p760.Base.Serv_Persistenza.dsAnagrafica760._760_088Row dr088, RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X801AnagraRow dr801)
        {
            if (Tracont.OkBarr(dr801.X801_IntErroriCont) == "X")
                dr088.IntErroriCont = Tracont.OkBarr(dr801.X801_IntErroriCont);
            if (Tracont.OkBarr(dr801.X801_IntErroriContIRAP) == "X")
                dr088.IntErroriContIRAP = Tracont.OkBarr(dr801.X801_IntErroriContIRAP);
            if (dr801.X801_SocEnte.ToString() == "0")
            {
                if (Tracont.OkBarr(dr801.X801_IntErroriContCNM) == "X")
                    dr088.IntErroriContCNM = Tracont.OkBarr(dr801.X801_IntErroriContCNM);
            }
        }
        /// <summary>
        /// Applies a variation record to the declaration already current, writing only the sections
        /// whose variation flag is set.
        /// </summary>
        private void _VarFro(RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X801AnagraRow dr801)
        {
            // Works on the current rows held in fields, not on new rows, so unflagged sections
            // keep their stored values.
            Bridator.p760.Base.Serv_Persistenza.dsAnagrafica760._760_001Row dr001 = _drAnagragrafica760;

            Bridator.p760.Base.Serv_Persistenza.dsAnagrafica760._760_088Row dr088 = _drQuadriCompilati760;

            _objTrasferimentiEventHandler.ColorId.AddEventHandler(new Bridator.Framework.Base.Serv_DefBase.DataRowBase[] { dr001, dr088 });

            // The legal and fiscal sections are triggered by any non-blank VarLeg or VarFis, not
            // only by "X" like the other flags.
            if (dr801.X801_VarLeg != null && dr801.X801_VarLeg.Trim() != "")
                _ScriviDatiLeg(dr001, dr801);

            if (dr801.X801_VarFis != null && dr801.X801_VarFis.Trim() != "")
                _ScriviDatiFis(dr001, dr801);

            if (Tracont.OkBarr(dr801.X801_VarRisIrap) == "X")
                _ScriviDatiRisIrap(dr001, dr801);

            // quadro 005: resid. REGIONI ORDINARIE
            if (Tracont.OkBarr(dr801.X801_VarResR) == "X")
                _ScriviDatiRapRes(dr001, dr801);
            // Unlike the other sections, this block is gated by RipDatiIrap rather than by a Var
            // flag, the same test used in _Fronte.
            if (Tracont.OkBarr(dr801.X801_RipDatiIrap) == "X")
            {
                dr001.DatIniProc_IRAP = Tracont.DateTimeToString(dr801.X801_DatIniProc_IRAP);
                dr001.DatFinProc_IRAP = Tracont.DateTimeToString(dr801.X801_DatFinProc_IRAP);
                dr001.NoTerm_IRAP = Tracont.OkBarr(dr801.X801_NoTerm_IRAP);
            }

            // The five incaricato blocks match those in _Fronte, but each is applied only when its
            // own VarResI flag maps to "X".
            if (Tracont.OkBarr(dr801.X801_VarResI) == "X")
            {
                dr001.CodFisInc = dr801.X801_CodFisInc;
                dr001.CognomeInc = dr801.X801_CognomeInc;
                dr001.NomeInc = dr801.X801_NomeInc;
                dr001.SessoInc = dr801.X801_SessoInc;
                dr001.DatNasInc = Tracont.DateTimeToString(dr801.X801_DatNasInc);
                dr001.CodComNasInc = dr801.X801_CodComNasInc;
                dr001.ComNasInc = dr801.X801_ComNasInc;
                dr001.ProNasInc = dr801.X801_ProNasInc;
                dr001.TipoSoggInc = Calcoli.ValShort(dr801.X801_TipoSoggInc.ToString());
                _ScriviDatiIncRes(dr001, dr801);
            }

            // Second incaricato, gated by VarResI2 only.
            if (Tracont.OkBarr(dr801.X801_VarResI2) == "X")
            {
                dr001.CodFisInc2 = dr801.X801_CodFisInc2;
                dr001.CognomeInc2 = dr801.X801_CognomeInc2;
                dr001.NomeInc2 = dr801.X801_NomeInc2;
                dr001.SessoInc2 = dr801.X801_SessoInc2;
                dr001.DatNasInc2 = Tracont.DateTimeToString(dr801.X801_DatNasInc2);
                dr001.CodComNasInc2 = dr801.X801_CodComNasInc2;
                dr001.ComNasInc2 = dr801.X801_ComNasInc2;
                dr001.ProNasInc2 = dr801.X801_ProNasInc2;
                dr001.TipoSoggInc2 = Calcoli.ValShort(dr801.X801_TipoSoggInc2.ToString());
                _ScriviDatiIncRes2(dr001, dr801);
            }

            // Third incaricato, gated by VarResI3 only.
            if (Tracont.OkBarr(dr801.X801_VarResI3) == "X")
            {
                dr001.CodFisInc3 = dr801.X801_CodFisInc3;
                dr001.CognomeInc3 = dr801.X801_CognomeInc3;
                dr001.NomeInc3 = dr801.X801_NomeInc3;
                dr001.SessoInc3 = dr801.X801_SessoInc3;
                dr001.DatNasInc3 = Tracont.DateTimeToString(dr801.X801_DatNasInc3);
                dr001.CodComNasInc3 = dr801.X801_CodComNasInc3;
                dr001.ComNasInc3 = dr801.X801_ComNasInc3;
                dr001.ProNasInc3 = dr801.X801_ProNasInc3;
                dr001.TipoSoggInc3 = Calcoli.ValShort(dr801.X801_TipoSoggInc3.ToString());
                _ScriviDatiIncRes3(dr001, dr801);
            }
            // Fourth incaricato, gated by VarResI4 only.
            if (Tracont.OkBarr(dr801.X801_VarResI4) == "X")
            {

                dr001.CodFisInc4 = dr801.X801_CodFisInc4;
                dr001.CognomeInc4 = dr801.X801_CognomeInc4;
                dr001.NomeInc4 = dr801.X801_NomeInc4;
                dr001.SessoInc4 = dr801.X801_SessoInc4;
                dr001.DatNasInc4 = Tracont.DateTimeToString(dr801.X801_DatNasInc4);
                dr001.CodComNasInc4 = dr801.X801_CodComNasInc4;
                dr001.ComNasInc4 = dr801.X801_ComNasInc4;
                dr001.ProNasInc4 = dr801.X801_ProNasInc4;
                dr001.TipoSoggInc4 = Calcoli.ValShort(dr801.X801_TipoSoggInc4.ToString());
                _ScriviDatiIncRes4(dr001, dr801);
            }

            // Fifth incaricato, gated by VarResI5 only.
            if (Tracont.OkBarr(dr801.X801_VarResI5) == "X")
            {
                dr001.CodFisInc5 = dr801.X801_CodFisInc5;
                dr001.CognomeInc5 = dr801.X801_CognomeInc5;
                dr001.NomeInc5 = dr801.X801_NomeInc5;
                dr001.SessoInc5 = dr801.X801_SessoInc5;
                dr001.DatNasInc5 = Tracont.DateTimeToString(dr801.X801_DatNasInc5);
                dr001.CodComNasInc5 = dr801.X801_CodComNasInc5;
                dr001.ComNasInc5 = dr801.X801_ComNasInc5;
                dr001.ProNasInc5 = dr801.X801_ProNasInc5;
                dr001.TipoSoggInc5 = Calcoli.ValShort(dr801.X801_TipoSoggInc5.ToString());
                _ScriviDatiIncRes5(dr001, dr801);
            }

            // quadro 088 : quadri compilati
            if (Tracont.OkBarr(dr801.X801_VarStuPar) == "X")                
                _ScriviDatiStuPar(dr088, dr801);

            // Called on every variation, but since it only writes "X" values it can set error
            // flags and never clear them.
            _ScriviIntErrCont(dr088, dr801);
                        
            // Stamps the existing 100 row held in compiled100Record, not a new row as in _Fronte.
            _AggDatiUltVarDich(compiled100Record);

            // ControllaForzaturaQuadro runs with the ForzaDati value of the current 001 row,
            // before the handler is removed.
            _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(_drAnagragrafica760.ForzaDati, dsAnagrafica760);
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler();
        }

        /// <summary>
        /// Records date, time and operator alias of the last change on a 100 row; called by both
        /// _Fronte and _VarFro.
        /// </summary>
        private void _AggDatiUltVarDich(Bridator.p760.Base.Serv_Persistenza.dsAnagrafica760._760_100Row dr100)
        {
            dr100.Var_Data = Calcoli.RetCurDate();
            dr100.Var_Ora = Calcoli.RetCurTime();
            dr100.Var_SiglaOp = SHRGestioneUtenti.User.Alias;
        }

        /// <summary>
        /// Sets the starting state of the checklist flags on a 088 row; the "No" defaults are then
        /// partly overwritten further down, so the order of assignments decides the result.
        /// </summary>
        private void _InsDatiDefaultCheckList(Bridator.p760.Base.Serv_Persistenza.dsAnagrafica760._760_088Row dr088)
        {
            // imposto i valori di default  su tutti i quadri
            dr088.ChkLst_ConvNo = "X";
            // Each checklist entry is a group of Yes/No/UnNec flags, and an "X" marks the chosen
            // one.
            dr088.ChkLst_AnagNo = "X";
            dr088.ChkLst_RappNo = "X";
            dr088.ChkLst_IncNo = "X";
            dr088.ChkLst_AmmNo = "X";
            dr088.ChkLst_PartNo = "X";
            dr088.ChkLst_TraDaF24No = "X";
            dr088.ChkLst_QuaVarNo = "X";
            dr088.ChkLst_GetImmoNo = "X";
            dr088.ChkLst_TraIvaNo = "X";
            dr088.ChkLst_TraImpNo = "X";
            dr088.ChkLst_TraBilNo = "X";
            dr088.ChkLst_TraContNo = "X";
            dr088.ChkLst_PagheNo = "X";
            dr088.ChkLst_TraInF24No = "X";
            dr088.ChkLst_ImpTelNo = "X";
            dr088.ChkLst_ImpTel_INo = "X";
            dr088.ChkLst_AbLasNo = "X";
            dr088.ChkLst_LettNo = "X";
            dr088.ChkLst_LettSalNo = "X";
            dr088.ChkLst_LettAccNo = "X";
            dr088.ChkLst_CompNo = "X";
            dr088.ChkLst_AnomNo = "X";
            dr088.ChkLst_DocNo = "X";
            dr088.ChkLst_RFNo = "X";
            dr088.ChkLst_ISANo = "X";
            dr088.ChkLst_FornTempNo = "X";
            dr088.ChkLst_FTmp_IRPNo = "X";
            dr088.ChkLst_FTmp_CNMNo = "X";
            dr088.ChkLst_FornNo = "X";
            dr088.ChkLst_FornIRAPNo = "X";
            dr088.ChkLst_FornCNMNo = "X";
            dr088.ChkLst_TraSocNo = "X";

            // quando un quadro ha l'opzione unnecessary (X) e viene aperto il quadro stesso 
            // si spega la X dalla X "unnecessary" e si accende la X su "No"
            dr088.ChkLst_ConvYes = " ";
            // Overwrites the "X" set a few lines above, so the Conv entry ends as UnNec, not No.
            dr088.ChkLst_ConvNo = " ";
            dr088.ChkLst_ConvUnNec = "X";

            // se ho la gestione degli F24 allora non devo nascondere il quadro
            if (dr088.GestF24 == 1)
            {
                // When GestF24 is 1, the "X" default is moved from No to UnNec; any other value
                // leaves TraInF24 on No.
                dr088.ChkLst_TraInF24No = " ";
                dr088.ChkLst_TraInF24UnNec = "X";
            }
            // QuaVar also loses its "No" default and ends as UnNec.
            dr088.ChkLst_QuaVarNo = " ";
            dr088.ChkLst_QuaVarYes = " ";
            dr088.ChkLst_QuaVarUnNec = "X";

            // ImpCaFi and ImpPDS get no default above; they are set straight to UnNec here.
            dr088.ChkLst_ImpCaFiNo = " ";
            dr088.ChkLst_ImpCaFiYes = " ";
            dr088.ChkLst_ImpCaFiUnNec = "X";

            dr088.ChkLst_ImpPDSYes = " ";
            dr088.ChkLst_ImpPDSNo = " ";
            dr088.ChkLst_ImpPDSUnNec = "X";

            // ConsideraVersato is taken from form070Row, so that row must be set before this runs.
            dr088.ConsideraVersato = form070Row.F24SoloVers;
        }

        /// <summary>
        /// Sets the two CNM checklist entries from TipoSocCons; it must run after
        /// _InsDatiDefaultCheckList, whose defaults for these flags it replaces.
        /// </summary>
        private void _CalcChkLst(Bridator.p760.Base.Serv_Persistenza.dsAnagrafica760._760_088Row dr088)
        {
            // TipoSocCons 0 marks both CNM tabs as UnNec. Any other value marks them No; for
            // example, 1 leaves FTmp_CNMNo and FornCNMNo at "X".
            if (dr088.TipoSocCons == 0)
            {
                // Cleared flags here are set to an empty string, while _InsDatiDefaultCheckList
                // clears with a single space.
                dr088.ChkLst_FTmp_CNMYes = "";
                dr088.ChkLst_FTmp_CNMNo = "";
                dr088.ChkLst_FTmp_CNMUnNec = "X";
                // Tab F. forn. soc. ass. non res.
                dr088.ChkLst_FornCNMYes = "";
                dr088.ChkLst_FornCNMNo = "";
                dr088.ChkLst_FornCNMUnNec = "X";
            }
            else
            {
                // Tab Dati relativi ai fornitori - Quadro B
                dr088.ChkLst_FTmp_CNMYes = "";
                // Same end state as the defaults for these two flags, with Yes and UnNec cleared
                // explicitly.
                dr088.ChkLst_FTmp_CNMNo = "X";
                dr088.ChkLst_FTmp_CNMUnNec = "";
                // Tab F. forn. soc. ass. non res.
                dr088.ChkLst_FornCNMYes = "";
                dr088.ChkLst_FornCNMNo = "X";
                dr088.ChkLst_FornCNMUnNec = "";
            }
        }

        /// <summary>
        /// TipoSocCons and TipoSocTrasp are read only when SocEnte is "0"; otherwise dr088 keeps
        /// bridator previous values. CompTrust is always copied.
        /// </summary>
        private void _ScriviDatiStuPar(Bridator.p760.Base.Serv_Persistenza.dsAnagrafica760._760_088Row dr088, RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X801AnagraRow dr801)
        {
            // The test is done on the string form of SocEnte, the same comparison used in _Fronte
            // and _ScriviIntErrCont.
            if (dr801.X801_SocEnte.ToString() == "0")
            {
                // In _Fronte this value is read next by _CalcChkLst, so a non-"0" SocEnte leaves
                // the CNM checklist decided by the row's existing TipoSocCons.
                dr088.TipoSocCons = Calcoli.ValShort(dr801.X801_TipoSocCons.ToString());
                dr088.TipoSocTrasp = Calcoli.ValShort(dr801.X801_TipoSocTrasp.ToString());
            }
            // Read whatever SocEnte is, and converted through its string form by ValShort like the
            // other short fields.
            dr088.CompTrust = Calcoli.ValShort(dr801.X801_CompTrust.ToString());

        }
        
    }
}
