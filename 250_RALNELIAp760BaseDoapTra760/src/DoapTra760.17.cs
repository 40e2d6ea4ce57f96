/*
 * Copies one X806RGEnti source row into four declaration sections, 044, 063, 315 and 244, each
 * held in its own typed dataset loaded through _objDsContanier. Each section runs the same cycle.
 * It prepares a condition and key, loads the stored row, or else builds a detached row keyed from
 * _drAnagragrafica760. It then attaches the ColorId handler, copies values, adds the row only when
 * AreaUpd is true, and removes the handler. A Detached RowState marks a row not yet stored, and on
 * stored rows several fields are overwritten only when a matching source flag is set. 315 and 244
 * are children of 044 and can put a detached 044 into its table.
 */
using System;
using System.Data;
using System.Windows.Forms;

using Bridator.Framework.Base.Serv_DefBase;
using Bridator.p760.Base.Serv_Persistenza;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using RALNELIA.Framework.CS.Base.Serv_Utility;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        #region Funzioni Interne

        /// <summary>
        /// Transfers one bookkeeping row into the 044 section and bridator 063, 315 and 244 sections.
        /// When 044 is closed ("X") nothing at all is written, including 063, 315, 244 and the
        /// option checklist; only the closed flag is set.
        /// </summary>
        private void _QuaRG(DataRow dr)
        {
            // condizione and chiave are out parameters refilled by each _PrepareCondition or
            // _PrepareConditionSon call, so each Load below uses only the values prepared just
            // before it.
            Conditions condizione;
            string chiave;
            // The cast needs dr to belong to an X806RGEnti table; a row of any other type throws
            // InvalidCastException here, before anything is written.
            dsTmpTraSC.X806RGEntiRow row = (dsTmpTraSC.X806RGEntiRow)dr;
            dsTmpTraSC.X806RGEntiDataTable tab = _dsTmpTraSC.X806RGEnti;

            #region 760_044 - Variazioni attività
            // A fresh, empty dataset is passed to Load and then replaced by the dataset Load
            // returns, so all later reads and Add calls for 044 work on the returned instance.
            ds760_044 ds_760_044 = new ds760_044();
            DataRow[] drCustom;
            ds760_044._760_044DataTable tb_760_044 = ds_760_044._760_044;
            // Fills condizione and chiave for table 044; the Load call on the next line uses them
            // to look for the stored row.
            this._PrepareCondition(((DataTableBase)ds_760_044._760_044).TableName, out condizione, out chiave);
            // drCustom receives the matching stored rows; only drCustom[0] is used, so if more
            // than one row matches, the others are left untouched.
            ds_760_044 = (ds760_044)_objDsContanier.Load(ds_760_044, ((DataTableBase)ds_760_044._760_044).TableName, condizione, chiave, out drCustom, true);
            ds760_044._760_044Row row_044;
            // Null and an empty array are handled the same way: the section has no stored row yet.
            if (drCustom == null || drCustom.Length == 0) // Non caricato, lo dichiaro e l'assegno
            {
                // The new row is not in any table. Its Detached RowState is what the later tests
                // read as "new row", and it is added only at the AreaUpd checks below.
                row_044 = ds_760_044._760_044.New_760_044Row();
                row_044.ChiavePadre = _drAnagragrafica760.KeyDic;
                row_044.ChiaveCustom = "044";
                row_044.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                // Sys_NumDic is parsed from the same KeyDic text put into ChiavePadre. KeyDic must
                // be an integer in text form: "00123" gives 123, while "A12" makes int.Parse throw
                // FormatException.
                row_044.Sys_NumDic = int.Parse(row_044.ChiavePadre);
                ((DataRowBase)row_044).AreaUpd = false; // Disabilito il tracciato
            }
            else
                row_044 = (ds760_044._760_044Row)drCustom[0];
            // The test is an exact string comparison, so "x" or " X" does not count as closed.
            if (row_044.QuadroChiuso == "X")
            {
                // The method ends after this assignment: no handler is attached, and row_044, new
                // or stored, is left exactly as loaded.
                _intFlagQuadroChiuso = 18;
            }
            else
            {
                // The handler is attached before any assignment, so it sees each change to
                // row_044; it is removed at the end of the 044 block, before 063 starts.
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(row_044);
                #region MOD-2017/10/13
                // A new row always gets the description and code. A stored row is overwritten only
                // when X806_RipCodif is true and the code is not blank after Trim; a code of "   "
                // trims to "" and keeps the stored values.
                if (row_044.RowState == DataRowState.Detached || (row.X806_RipCodif && !string.IsNullOrEmpty(row.X806_G1Codif.Trim())))
                {
                    row_044.G1DesAt = row.X806_G1DesAt;
                    row_044.G1Codif = row.X806_G1Codif;
                }
                #endregion MOD-2017/10/13
                // Same new-or-flag rule: a stored CausaEsclStudi is kept unless X806_TraStudi is
                // set.
                if (row_044.RowState == DataRowState.Detached || row.X806_TraStudi)
                {
                    // The handler is suspended only around this single assignment, so it does not
                    // react to this change; it is switched back on right after.
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                    row_044.CausaEsclStudi = Calcoli.ValShort(row.X806_CausaEsclStudi.ToString());
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                }
                #region IND-MOD-20161010
                // The address fields first follow the new-or-flag rule on X806_VarAtt, then pass a
                // second test on the conversion flags.
                if (row_044.RowState == DataRowState.Detached || row.X806_VarAtt) // Il cliente può variare l'inidirzzo rispetto ai dati scritturazione
                {
                    // With _bolFlagConversione false the address is copied; with it true the
                    // address is copied only when _bolFlagConvDaFileTelem is also true.
                    if (!_bolFlagConversione || _bolFlagConvDaFileTelem) // In caso di conversione non trasferisco più l'indirizzo
                    {
                        row_044.CodCom = row.X806_CodCom;
                        row_044.ComAt = row.X806_ComAt;
                        row_044.ProAt = row.X806_ProAt;
                        row_044.IndAt = row.X806_IndAt;
                        row_044.CapAt = row.X806_CapAt;                        
                    }
                }
                #endregion IND-MOD-20161010
                // From here on, most amounts are overwritten on every transfer. Each is passed as
                // text through Calcoli.ValLong, or through ValShort for flags and counts, before
                // it is assigned.
                row_044.RicaviAggio = Calcoli.ValLong(row.X806_RicaviAggio.ToString());
                row_044.RicArt85_DedForf = Calcoli.ValLong(row.X806_RicArt85_DedForf.ToString());
                row_044.RicAttSin_Forf = Calcoli.ValLong(row.X806_RicAttSin_Forf.ToString());
                row_044.RicAltreAtt_Forf = Calcoli.ValLong(row.X806_RicAltreAtt_Forf.ToString());
                row_044.RicFontiRinno_Forf = Calcoli.ValLong(row.X806_RicFontiRinno_Forf.ToString());
                row_044.RicArt85_c2 = Calcoli.ValLong(row.X806_RicArt85_c2.ToString());
                row_044.AltriRicavi = Calcoli.ValLong(row.X806_AltriRicavi.ToString());
                row_044.PlusvCessPartecip = Calcoli.ValLong(row.X806_PlusvCessPartecip.ToString());
                row_044.AltriRicArt85c1 = Calcoli.ValLong(row.X806_AltriRicArt85c1.ToString());
                // This is a flag field, so it goes through ValShort rather than ValLong.
                row_044.RicArt145_FlagDed = Calcoli.ValShort(row.X806_RicArt145_FlagDed.ToString());
                row_044.PlusvRamoAz_c1 = Calcoli.ValLong(row.X806_PlusvRamoAz_c1.ToString());
                row_044.IncrLavInterni = Calcoli.ValLong(row.X806_IncrLavInterni.ToString());
                row_044.UtPerdLeaseBack = Calcoli.ValLong(row.X806_UtPerdLeaseBack.ToString());
                row_044.PlusvPartImp = Calcoli.ValLong(row.X806_PlusvPartImp.ToString());
                row_044.AltriCompPos = Calcoli.ValLong(row.X806_AltriCompPos.ToString());
                row_044.VarAumVal01 = Calcoli.ValLong(row.X806_VarAumVal01.ToString());
                row_044.VarAumVal04 = Calcoli.ValLong(row.X806_VarAumVal04.ToString());
                row_044.VarAumVal06 = Calcoli.ValLong(row.X806_VarAumVal06.ToString());
                // 13/03/2013 - Il controllo serve affinchè non mi sovrascriva i dati se le variazioni non sono state modificate dall'utente
                if (row_044.RowState == DataRowState.Detached || row.X806_TraPlusv)
                    row_044.PlusvResidenzaEstero = Calcoli.ValLong(row.X806_PlusvResidenzaEstero.ToString());
                row_044.VarAumVal20 = Calcoli.ValLong(row.X806_VarAumVal20.ToString());
                row_044.VarAumVal21 = Calcoli.ValLong(row.X806_VarAumVal21.ToString());
                row_044.EsistInizialiArt92 = Calcoli.ValLong(row.X806_EsistInizialiArt92.ToString());
                row_044.EsistInizialiArt93 = Calcoli.ValLong(row.X806_EsistInizialiArt93.ToString());
                row_044.EsistInizialiArt94 = Calcoli.ValLong(row.X806_EsistInizialiArt94.ToString());
                row_044.CostiMatPrime = Calcoli.ValLong(row.X806_CostiMatPrime.ToString());
                row_044.CostiAggFisso = Calcoli.ValLong(row.X806_CostiAggFisso.ToString());
                row_044.CostiAggDistr = Calcoli.ValLong(row.X806_CostiAggDistr.ToString());
                row_044.CostiDistr = Calcoli.ValLong(row.X806_CostiDistr.ToString());
                row_044.CompNoAff = Calcoli.ValLong(row.X806_CompNoAff.ToString());
                row_044.CompNoAffNoAmm = Calcoli.ValLong(row.X806_CompNoAffNoAmm.ToString());
                row_044.FondiPrev = Calcoli.ValLong(row.X806_FondiPrev.ToString());
                row_044.AltreSpLavDip = Calcoli.ValLong(row.X806_AltreSpLavDip.ToString());
                row_044.G15DiCuiProf = Calcoli.ValLong(row.X806_G15DiCuiProf.ToString());
                row_044.G15CoCoCo = Calcoli.ValLong(row.X806_G15CoCoCo.ToString());
                row_044.UtiliAssociati = Calcoli.ValLong(row.X806_UtiliAssociati.ToString());
                row_044.QuoteAmmortamento = Calcoli.ValLong(row.X806_QuoteAmmortamento.ToString());
                row_044.AmmBeniMobili = Calcoli.ValLong(row.X806_AmmBeniMobili.ToString());
                row_044.BeniNoSupEuro516 = Calcoli.ValLong(row.X806_BeniNoSupEuro516.ToString());
                row_044.CanoniLocFinanziaria = Calcoli.ValLong(row.X806_CanoniLocFinanziaria.ToString());
                // This is a count, so it goes through ValShort like the flag fields.
                row_044.NumAutoMoto = Calcoli.ValShort(row.X806_NumAutoMoto.ToString());
                row_044.CostiGodiTerzi = Calcoli.ValLong(row.X806_CostiGodiTerzi.ToString());
                row_044.CanoniImmobili = Calcoli.ValLong(row.X806_CanoniImmobili.ToString());
                row_044.BeniLocNoFin = Calcoli.ValLong(row.X806_BeniLocNoFin.ToString());
                row_044.MinusvOrd = Calcoli.ValLong(row.X806_MinusvOrd.ToString());
                row_044.MinusvCessPart = Calcoli.ValLong(row.X806_MinusvCessPart.ToString());
                row_044.AltreSpPiuEsDed = Calcoli.ValLong(row.X806_AltreSpPiuEsDed.ToString());
                row_044.SpeRappDed100 = Calcoli.ValLong(row.X806_SpeRappDed100.ToString());
                row_044.SpeDedParziale = Calcoli.ValLong(row.X806_SpeDedParziale.ToString());
                // These four values, and the four withholding fields further down, are assigned
                // directly without any Calcoli conversion.
                row_044.RicVendPrest = row.X806_RicVendPrest;
                row_044.AltriRicProv = row.X806_AltriRicProv;
                row_044.ProvPart = row.X806_ProvPart;
                row_044.AltriProvFin = row.X806_AltriProvFin;
                row_044.SpeAlb = Calcoli.ValLong(row.X806_SpeAlb.ToString());
                row_044.AltreSpDedRicavi = Calcoli.ValLong(row.X806_AltreSpDedRicavi.ToString());
                row_044.SpManutDedEs = Calcoli.ValLong(row.X806_SpManutDedEs.ToString());
                // When the source amount is 0, neither the flag nor the amount is touched, so a
                // stored FlagDedArt66c5 and DedForfAut stay as they were. Any non-zero value,
                // positive or negative, sets the flag to 1 and copies the amount.
                if (row.X806_DedForfAut != 0)
                {
                    // Only the flag assignment is made with the handler suspended; the amount two
                    // lines down is set while the handler is active.
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                    row_044.FlagDedArt66c5 = 1;
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                    row_044.DedForfAut = Calcoli.ValLong(row.X806_DedForfAut.ToString());
                }
                // Same pattern for the region deduction: 0 leaves FlagDedRegione and
                // DedAutoRegione unchanged, and any other value sets the flag to 1 and copies the
                // amount.
                if (row.X806_DedAutoRegione != 0)
                {
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                    row_044.FlagDedRegione = 1;
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                    row_044.DedAutoRegione = Calcoli.ValLong(row.X806_DedAutoRegione.ToString());  
                }
                row_044.ManFabImmob = Calcoli.ValLong(row.X806_ManFabImmob.ToString());
                row_044.SpAcqServizi = Calcoli.ValLong(row.X806_SpAcqServizi.ToString());
                row_044.ContrAmmSoci = Calcoli.ValLong(row.X806_ContrAmmSoci.ToString());
                row_044.AltriCostiServ = Calcoli.ValLong(row.X806_AltriCostiServ.ToString());
                row_044.CostiGodBeniTerzi = Calcoli.ValLong(row.X806_CostiGodBeniTerzi.ToString());
                row_044.ContributiSoloLav = Calcoli.ValLong(row.X806_ContributiSoloLav.ToString());
                row_044.AmmCostiPlur = Calcoli.ValLong(row.X806_AmmCostiPlur.ToString());
                row_044.AccOneriDiv = Calcoli.ValLong(row.X806_AccOneriDiv.ToString());
                row_044.UtiPerdCambiDed = Calcoli.ValLong(row.X806_UtiPerdCambiDed.ToString());
                row_044.PerdCreditiDed = Calcoli.ValLong(row.X806_PerdCreditiDed.ToString());
                row_044.RivGiornaliCanc = Calcoli.ValLong(row.X806_RivGiornaliCanc.ToString());
                row_044.SpPromozionali = Calcoli.ValLong(row.X806_SpPromozionali.ToString());
                row_044.CompNegTrasf = Calcoli.ValLong(row.X806_CompNegTrasf.ToString());
                row_044.MinConvProd = Calcoli.ValLong(row.X806_MinConvProd.ToString());
                row_044.ImposteTasse = Calcoli.ValLong(row.X806_ImposteTasse.ToString());
                row_044.OneriDivGest = Calcoli.ValLong(row.X806_OneriDivGest.ToString());
                row_044.AltriCompNeg = Calcoli.ValLong(row.X806_AltriCompNeg.ToString());
                row_044.VarDimVal04 = Calcoli.ValLong(row.X806_VarDimVal04.ToString());
                row_044.VarDimVal06 = Calcoli.ValLong(row.X806_VarDimVal06.ToString());
                row_044.ImuDed = Calcoli.ValLong(row.X806_ImuDed.ToString());
                row_044.VarDimVal27 = Calcoli.ValLong(row.X806_VarDimVal27.ToString());
                row_044.VarDimVal28 = Calcoli.ValLong(row.X806_VarDimVal28.ToString());
                row_044.VarDimVal29 = Calcoli.ValLong(row.X806_VarDimVal29.ToString());
                row_044.VarDimVal34 = Calcoli.ValLong(row.X806_VarDimVal34.ToString());
                row_044.VarDimVal35 = Calcoli.ValLong(row.X806_VarDimVal35.ToString());
                row_044.VarDimVal36 = Calcoli.ValLong(row.X806_VarDimVal36.ToString());
                row_044.VarDimVal37 = Calcoli.ValLong(row.X806_VarDimVal37.ToString());
                row_044.VarDimVal38 = Calcoli.ValLong(row.X806_VarDimVal38.ToString());
                row_044.VarDimVal42 = Calcoli.ValLong(row.X806_VarDimVal42.ToString());
                row_044.VarDimVal43 = Calcoli.ValLong(row.X806_VarDimVal43.ToString());
                row_044.VarDimVal48 = Calcoli.ValLong(row.X806_VarDimVal48.ToString());
                row_044.VarDimVal49 = Calcoli.ValLong(row.X806_VarDimVal49.ToString());
                row_044.VarDimVal50 = Calcoli.ValLong(row.X806_VarDimVal50.ToString());
                row_044.BonusCap = Calcoli.ValLong(row.X806_BonusCap.ToString());
                row_044.PatentBox_c2 = Calcoli.ValLong(row.X806_PatentBox_c2.ToString());
                row_044.EsenteImpSocC3 = Calcoli.ValLong(row.X806_EsenteImpSocC3.ToString());
                row_044.EsenteImpSocC4 = Calcoli.ValLong(row.X806_EsenteImpSocC4.ToString());
                // This field is converted through Tracont.OkBarr rather than a Calcoli numeric
                // helper.
                row_044.InsusRimanenze = Tracont.OkBarr(row.X806_InsusRimanenze.ToString());
                row_044.RimFinaliArt92 = Calcoli.ValLong(row.X806_RimFinaliArt92.ToString());
                row_044.RimFinaliArt93 = Calcoli.ValLong(row.X806_RimFinaliArt93.ToString());
                row_044.RimFinaliArt94 = Calcoli.ValLong(row.X806_RimFinaliArt94.ToString());
                row_044.RimFinAggi = Calcoli.ValLong(row.X806_RimFinAggi.ToString());
                // Assigned directly, like RicVendPrest and the other unconverted fields above.
                row_044.RitPrec = row.X806_RitPrec;
                row_044.RitProv = row.X806_RitProv;
                row_044.RitAtt = row.X806_RitAtt;
                row_044.RitBonifici = row.X806_RitBonifici;
                row_044.RicProv_S24 = Calcoli.ValLong(row.X806_RicProv_S24.ToString());
                row_044.RicProvAttIst_S25 = Calcoli.ValLong(row.X806_RicProvAttIst_S25.ToString());
                row_044.SpeseCompNeg_S26 = Calcoli.ValLong(row.X806_SpeseCompNeg_S26.ToString());
                // Unlike the address test, this one has no exception for _bolFlagConvDaFileTelem:
                // during any conversion, SpNewCostEsPrec keeps its stored value.
                if (!_bolFlagConversione)
                {
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                    row_044.SpNewCostEsPrec = Calcoli.ValLong(row.X806_SpNewCostEsPrec.ToString());
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                }
                row_044.RicEno_Oleo = Calcoli.ValLong(row.X806_RicEno_Oleo.ToString());
                row_044.VarDimVal44 = Calcoli.ValLong(row.X806_VarDimVal44.ToString());
                row_044.VarDimVal45 = Calcoli.ValLong(row.X806_VarDimVal45.ToString());
                row_044.VarDimVal47 = Calcoli.ValLong(row.X806_VarDimVal47.ToString());
                row_044.Documentazione_c3 = Calcoli.ValLong(row.X806_Documentazione_c3.ToString());
                // Every assignment from here down to SpNewCostEsCorr is made with the handler
                // suspended, so none of these changes reach it. The handler is turned back on
                // before the AreaUpd check.
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                row_044.RicArt85_FlagDed = Calcoli.ValShort(row.X806_RicArt85_FlagDed.ToString());
                row_044.RicArt85_c1 = Calcoli.ValLong(row.X806_RicArt85_c1.ToString());
                row_044.RicArt145 = Calcoli.ValLong(row.X806_RicArt145.ToString());
                row_044.RicAltro = Calcoli.ValLong(row.X806_RicAltro.ToString());
                row_044.RecRetiImprese = Calcoli.ValLong(row.X806_RecRetiImprese.ToString());
                row_044.VarAumVal12 = Calcoli.ValLong(row.X806_VarAumVal12.ToString());
                row_044.VarAumVal13 = Calcoli.ValLong(row.X806_VarAumVal13.ToString());
                row_044.VarAumVal15 = Calcoli.ValLong(row.X806_VarAumVal15.ToString());
                row_044.SpeTrasCorr = Calcoli.ValLong(row.X806_SpeTrasCorr.ToString());
                row_044.VarDimVal02 = Calcoli.ValLong(row.X806_VarDimVal02.ToString());
                row_044.VarDimVal12 = Calcoli.ValLong(row.X806_VarDimVal12.ToString());
                row_044.VarDimVal20 = Calcoli.ValLong(row.X806_VarDimVal20.ToString());
                row_044.VarDimVal22 = Calcoli.ValLong(row.X806_VarDimVal22.ToString());
                row_044.VarDimVal26 = Calcoli.ValLong(row.X806_VarDimVal26.ToString());
                row_044.ReddPart_TOT = Calcoli.ValLong(row.X806_ReddPart_TOT.ToString());
                row_044.PerdPart_TOT = Calcoli.ValLong(row.X806_PerdPart_TOT.ToString());
                row_044.ProvEse_c1 = Calcoli.ValLong(row.X806_ProvEse_c1.ToString());
                row_044.RisAnteTrasf_S44 = Calcoli.ValLong(row.X806_RisAnteTrasf_S44.ToString());
                row_044.RisDivCopPerd_S45 = Calcoli.ValLong(row.X806_RisDivCopPerd_S45.ToString());
                row_044.RisSenzaOrigine_S46 = Calcoli.ValLong(row.X806_RisSenzaOrigine_S46.ToString());
                // SpNewCostEsCorr is always transferred, while SpNewCostEsPrec above is skipped
                // during conversion.
                row_044.SpNewCostEsCorr = Calcoli.ValLong(row.X806_SpNewCostEsCorr.ToString());
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                // A new row starts with AreaUpd false. If it is still false here, the row is not
                // added to the table by this block, though the 315 or 244 block can still add it.
                if (row_044.AreaUpd)
                {
                    // Provenienza is set only on rows that pass the AreaUpd check.
                    row_044.Provenienza = 2; //2014/04/23 - Chiusura quadro per eventuale ripristino automatico
                    // A stored row is already in the table, so only a detached new row is added;
                    // this keeps a row from being added twice.
                    if (row_044.RowState == DataRowState.Detached)
                        ds_760_044._760_044.Add_760_044Row(row_044);
                    // Called after the Add, so it receives a dataset that contains row_044.
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(row_044.ForzaQuadro, ds_760_044);
                    // These "X" markers on _drQuadriCompilati760 are written only when the row
                    // passes the AreaUpd check; when AreaUpd is false, none of them change.
                    _drQuadriCompilati760.E_RichG = "X";
                    _drQuadriCompilati760.CompRedditi = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    // Set just before _WriteChkListContab; each stored section below repeats this
                    // same pair of steps.
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                    _AggDatiUltVarQuaRERFRG();
                }
                // After this, the 315 and 244 blocks change row_044 with no handler attached.
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(row_044);
            #endregion
                #region 760_063
                // Same load-or-create cycle as 044, in its own dataset; drCustom is reused and now
                // holds only 063 matches.
                ds760_063 ds_760_063 = new ds760_063();
                ds760_063._760_063DataTable tb_760_063 = ds_760_063._760_063;
                this._PrepareCondition(((DataTableBase)ds_760_063._760_063).TableName, out condizione, out chiave);
                ds_760_063 = (ds760_063)_objDsContanier.Load(ds_760_063, ((DataTableBase)ds_760_063._760_063).TableName, condizione, chiave, out drCustom, true);
                ds760_063._760_063Row row_063;
                if (drCustom == null || drCustom.Length == 0) // Non caricato, lo dichiaro e l'assegno
                {
                    // Keyed like 044 but with ChiaveCustom "063". 063 is not treated as a child of
                    // 044 and never adds 044 to its table.
                    row_063 = ds_760_063._760_063.New_760_063Row();
                    row_063.ChiavePadre = _drAnagragrafica760.KeyDic;
                    row_063.ChiaveCustom = "063";
                    row_063.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    row_063.Sys_NumDic = int.Parse(row_063.ChiavePadre);
                    ((DataRowBase)row_063).AreaUpd = false; // Disabilito il tracciato
                }
                else
                    row_063 = (ds760_063._760_063Row)drCustom[0];
                // This handler is attached only inside the else branch, so when 044 is closed, 063
                // is skipped entirely.
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(row_063);
                // The count fields pass the source value to ValShort directly, without ToString,
                // while the amounts go through ValLong as text.
                row_063.S14_c1Num = Calcoli.ValShort(row.X806_S14_c1Num);
                row_063.S14_c2Imp = Calcoli.ValLong(row.X806_S14_c2Imp.ToString());
                row_063.S14_c3Num = Calcoli.ValShort(row.X806_S14_c3Num);
                row_063.S14_c4Imp = Calcoli.ValLong(row.X806_S14_c4Imp.ToString());
                row_063.S15_c1Num = Calcoli.ValShort(row.X806_S15_c1Num);
                row_063.S15_c2Imp = Calcoli.ValLong(row.X806_S15_c2Imp.ToString());
                row_063.S15_c3Num = Calcoli.ValShort(row.X806_S15_c3Num);
                row_063.S15_c4Imp = Calcoli.ValLong(row.X806_S15_c4Imp.ToString());
                row_063.S142_c2Imp = Calcoli.ValLong(row.X806_S142_c2Imp.ToString());
                row_063.S143_c2Imp = Calcoli.ValLong(row.X806_S143_c2Imp.ToString());
                row_063.S143_c4Imp = Calcoli.ValLong(row.X806_S143_c4Imp.ToString());
                row_063.S143_c5Imp = Calcoli.ValLong(row.X806_S143_c5Imp.ToString());
                // New-or-flag rule: a stored S144VarCritVal is replaced only when
                // X806_TraVariazione is set, and the assignment runs with the handler suspended.
                if (row_063.RowState == DataRowState.Detached || row.X806_TraVariazione)
                {
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                    row_063.S144VarCritVal = Tracont.OkBarr(row.X806_S144VarCritVal);
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                }
                // S290PerPres is overwritten on every transfer, whatever X806_TraVariazione holds.
                row_063.S290PerPres = Calcoli.ValLong(row.X806_S290PerPres.ToString());
                // Same AreaUpd gate as 044: a new 063 row whose AreaUpd is still false is not
                // added.
                if (row_063.AreaUpd)
                {
                    if (row_063.RowState == DataRowState.Detached)
                        ds_760_063._760_063.Add_760_063Row(row_063);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(row_063.ForzaDati, ds_760_063);
                    // Marks E_RichProOneri instead of E_RichG. Unlike the 044, 315 and 244 blocks,
                    // this block does not call _AggDatiUltVarQuaRERFRG.
                    _drQuadriCompilati760.E_RichProOneri = "X";
                    _drQuadriCompilati760.CompRedditi = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                }
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(row_063);
                #endregion
                #region 760_315 - Contributi erogati
                // 315 is a child of 044. Its rows carry ChiavePadreDic and ChiavePadreCustom
                // "044", and they are loaded through _PrepareConditionSon with false as the last
                // Load argument instead of true.
                ds760_315 ds_760_315 = new ds760_315();
                DataRow[] drC;
                ds760_315._760_315DataTable tb_760_315 = ds_760_315._760_315;
                // Builds the child condition and key, overwriting the values left by the 063 load.
                this._PrepareConditionSon(((DataTableBase)ds_760_315._760_315).TableName, out condizione, out chiave);
                ds_760_315 = (ds760_315)_objDsContanier.Load(ds_760_315, ((DataTableBase)ds_760_315._760_315).TableName, condizione, chiave, out drC, false);
                ds760_315._760_315Row row_315;
                if (drC == null || drC.Length == 0) // Non caricato, lo dichiaro e l'assegno
                {
                    row_315 = ds_760_315._760_315.New_760_315Row();
                    row_315.ChiavePadreDic = _drAnagragrafica760.KeyDic;
                    row_315.ChiavePadreCustom = "044";
                    row_315.ChiaveCustom = "315";
                    row_315.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    // Sys_NumDic comes from int.Parse of ChiavePadreDic, so the same rule holds as
                    // for 044: KeyDic must be an integer in text form.
                    row_315.Sys_NumDic = int.Parse(row_315.ChiavePadreDic);
                    ((DataRowBase)row_315).AreaUpd = false; // Disabilito il tracciato
                }
                else
                    row_315 = (ds760_315._760_315Row)drC[0];
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(row_315);
                // Each amount goes through Calcoli.ValLong and is then cast to decimal for the 315
                // columns; all ten fields are overwritten on every transfer.
                row_315.TotaleErog = (decimal)Calcoli.ValLong(row.X806_TotaleErog.ToString());
                row_315.ErogLibLettA = (decimal)Calcoli.ValLong(row.X806_ErogLibLettA.ToString());
                row_315.ErogLibLettB = (decimal)Calcoli.ValLong(row.X806_ErogLibLettB.ToString());
                row_315.ErogLibLettD = (decimal)Calcoli.ValLong(row.X806_ErogLibLettD.ToString());
                row_315.ErogLibLettG = (decimal)Calcoli.ValLong(row.X806_ErogLibLettG.ToString());
                row_315.ErogLibLettH = (decimal)Calcoli.ValLong(row.X806_ErogLibLettH.ToString());
                row_315.ErogLibLettO = (decimal)Calcoli.ValLong(row.X806_ErogLibLettO.ToString());
                row_315.ErogLibLettO_ter = (decimal)Calcoli.ValLong(row.X806_ErogLibLettO_ter.ToString());
                row_315.ErogLibLettDed = (decimal)Calcoli.ValLong(row.X806_ErogLibLettDed.ToString());
                row_315.ErogLib17bis = (decimal)Calcoli.ValLong(row.X806_ErogLib17bis.ToString());
                // The row is stored only when AreaUpd is true, and only then can this block also
                // add the parent 044.
                if (row_315.AreaUpd)
                {
                    if (row_315.RowState == DataRowState.Detached)
                        ds_760_315._760_315.Add_760_315Row(row_315);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(row_315.ForzaQuadro, ds_760_315);

                    // A stored child needs bridator 044 parent to exist. A still-detached parent is
                    // therefore enabled and added at this point.
                    if (row_044.RowState == DataRowState.Detached)
                    {
                        // A parent added here did not pass the 044 AreaUpd block. It is not given
                        // Provenienza = 2, gets no ControllaForzaturaQuadro call, and its handler
                        // is already removed.
                        row_044.AreaUpd = true;
                        ds_760_044._760_044.Add_760_044Row(row_044);
                    }
                    // Same markers and calls as the 044 block. A transfer that stores 044, 315 and
                    // 244 therefore runs _WriteChkListContab and _AggDatiUltVarQuaRERFRG up to
                    // three times each.
                    _drQuadriCompilati760.E_RichG = "X";
                    _drQuadriCompilati760.CompRedditi = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                    _AggDatiUltVarQuaRERFRG();
                }
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(row_315);
                #endregion
                #region 760_244 - Acquisti, vendita, costi, rimanenze e iva
                // Second child of 044, loaded the same way as 315, with its own out array drD.
                ds760_244 ds_760_244 = new ds760_244();
                DataRow[] drD;
                ds760_244._760_244DataTable tb_760_244 = ds_760_244._760_244;
                this._PrepareConditionSon(((DataTableBase)ds_760_244._760_244).TableName, out condizione, out chiave);
                ds_760_244 = (ds760_244)_objDsContanier.Load(ds_760_244, ((DataTableBase)ds_760_244._760_244).TableName, condizione, chiave, out drD, false);
                ds760_244._760_244Row row_244;
                if (drD == null || drD.Length == 0) // Non caricato, lo dichiaro e l'assegno
                {
                    row_244 = ds_760_244._760_244.New_760_244Row();
                    row_244.ChiavePadreDic = _drAnagragrafica760.KeyDic;
                    row_244.ChiavePadreCustom = "044";
                    row_244.ChiaveCustom = "244";
                    row_244.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                    // Same int.Parse of the KeyDic text as the other sections; 244 rows are keyed
                    // with ChiaveCustom "244" under parent "044".
                    row_244.Sys_NumDic = int.Parse(row_244.ChiavePadreDic);
                    ((DataRowBase)row_244).AreaUpd = false; // Disabilito il tracciato
                }
                else
                    row_244 = (ds760_244._760_244Row)drD[0];
                _objTrasferimentiEventHandler.ColorId.AddEventHandler(row_244);
                // Flag fields in 244 go through Tracont.OkBarr, and amounts go through
                // Calcoli.ValLong.
                row_244.FlagComp = Tracont.OkBarr(row.X806_FlagComp);
                row_244.CompPosZ901 = Calcoli.ValLong(row.X806_CompPosZ901.ToString());
                row_244.CompPosZ902 = Calcoli.ValLong(row.X806_CompPosZ902.ToString());
                row_244.CompPosZ903 = Calcoli.ValLong(row.X806_CompPosZ903.ToString());
                row_244.CompPosZ904 = Calcoli.ValLong(row.X806_CompPosZ904.ToString());
                row_244.BeniLocFin = Calcoli.ValLong(row.X806_BeniLocFin.ToString());
                row_244.AltriBeniStrum = Calcoli.ValLong(row.X806_AltriBeniStrum.ToString());
                row_244.EsenteIva = Tracont.OkBarr(row.X806_EsenteIva);
                // When ChkLst_TraIvaYes is exactly "X", the four VAT values below keep their
                // stored values; any other value, blank included, lets them be overwritten.
                if (_drQuadriCompilati760.ChkLst_TraIvaYes != "X")
                {
                    row_244.VolAff = Calcoli.ValLong(row.X806_VolAff.ToString());
                    row_244.AltreOp = Calcoli.ValLong(row.X806_AltreOp.ToString());
                    row_244.Iva = Calcoli.ValLong(row.X806_Iva.ToString());
                    row_244.AltraIva = Calcoli.ValLong(row.X806_AltraIva.ToString());
                }
                // SplitPayment and the following fields are assigned whatever the ChkLst_TraIvaYes
                // test gave.
                row_244.SplitPayment = Calcoli.ValLong(row.X806_SplitPayment.ToString());
                row_244.IvaDiCuiAnniPrec = Calcoli.ValLong(row.X806_IvaDiCuiAnniPrec.ToString());
                row_244.IvaDiCuiAnnoCorr = Calcoli.ValLong(row.X806_IvaDiCuiAnnoCorr.ToString());
                row_244.IvaIntrattenimento = Calcoli.ValLong(row.X806_IvaIntrattenimento.ToString());
                row_244.F32_StudiB = Calcoli.ValLong(row.X806_F32_StudiB.ToString());
                row_244.F35_StudiC = Calcoli.ValLong(row.X806_F35_StudiC.ToString());

                // The opening-stock fields are also overwritten on every transfer.
                row_244.EsIniOpere = Calcoli.ValLong(row.X806_EsIniOpere.ToString());
                row_244.EsistenzeIniAggi = Calcoli.ValLong(row.X806_EsistenzeIniAggi.ToString());
                row_244.EsIniMerci_Tot = Calcoli.ValLong(row.X806_EsIniMerci_Tot.ToString());
                // Same AreaUpd gate as 315. A parent 044 already added by the 315 block is no
                // longer Detached and is not added again.
                if (row_244.AreaUpd)
                {
                    if (row_244.RowState == DataRowState.Detached)
                        ds_760_244._760_244.Add_760_244Row(row_244);
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(row_244.ForzaDati, ds_760_244);
                    // Same as for 315: when 244 is stored, a parent 044 that is not yet in bridator
                    // table is added. Because of the Detached check, it is added at most once.
                    if (row_044.RowState == DataRowState.Detached)
                    {
                        // This runs only when neither the 044 block nor the 315 block added the
                        // parent.
                        row_044.AreaUpd = true;
                        ds_760_044._760_044.Add_760_044Row(row_044);
                    }
                    // The markers and calls repeat those of the 315 block, even when both children
                    // were stored.
                    _drQuadriCompilati760.E_RichG = "X";
                    _drQuadriCompilati760.CompRedditi = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                    _AggDatiUltVarQuaRERFRG();
                }
                // Last handler removal: every section's handler is detached before
                // _WriteDataChkListContab writes the option checklist.
                _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(row_244);
                #endregion
                // Modifiche alle opzioni
                _WriteDataChkListContab();
            }
        }
        #endregion

    }
}
