/*
 * Copies one imported X803RG row into four sections of a 750 return. Sections 044 and 007 are
 * loaded as top-level rows, and 315 and 244 are loaded as children keyed under 044. For each
 * section the code prepares a condition and loads through _objDsContanier. It then reuses the
 * first stored row or builds a detached new one, attaches the ColorId handler and copies the
 * imported fields. Some fields are copied only for a new row or when an X803 transfer flag is set.
 * If the row's AreaUpd is then true, the row is added, its forced-section value is checked, and
 * flags in _drQuadriCompilati750 are set before the checklist is written. Section 044 must be
 * handled first, because the 315 and 244 branches may add the 044 row themselves. Shared state
 * read or written includes _drAnagragrafica750, _drQuadriCompilati750, _shrmTipoDich,
 * _intFlagQuadroChiuso and _bolFlagConversione.
 */
using System;
using System.Data;

using Bridator.Framework.Base.Serv_DefBase;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using Bridator.obbedor.Base.Serv_Persistenza;
using RALNELIA.obbedor.Base.Serv_PerSysTracont;


namespace RALNELIA.obbedor.Base.Doap_Tra750
{
   public partial class DoapTra750
   {
      /// <summary>
      /// Copies one imported X803RG row into sections 044, 007, 315 and 244, loading each stored
      /// row or creating it when missing. Each row is added to bridator table and flagged for
      /// recalculation only if bridator AreaUpd is true when checked.
      /// </summary>
      private void SaveTransferRowToForm750(DataRow dr)
      {
         RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X803RGRow obj750RGRow;
         // enmConditions and condition are reused as out variables for all four loads, and each
         // prepare call overwrites them before its own Load.
         Conditions enmConditions;
         string condition;
         // The cast throws InvalidCastException if dr is not a typed X803RG row. A null dr passes
         // the cast and fails only when a field is first read, which never happens when the 044
         // section is closed.
         obj750RGRow = (RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X803RGRow)dr;
         RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X803RGDataTable dt750RG = _dsTmpTraSP.X803RG;
         #region dati
         ds750_044 ds750_044 = new ds750_044();
         ds750_044._750_044Row dr750_044;
         DataRow[] drs750_044;
         ds750_044._750_044DataTable dt750_044 = ds750_044._750_044;
         // The condition is built from the table name alone. The four loads differ only by table
         // name, by using _PrepareCondition or _PrepareConditionSon, and by the last argument
         // passed to Load.
         _PrepareCondition(ds750_044._750_044.TableName, out enmConditions, out condition);
         // Load returns the dataset used from here on and fills drs750_044 with the matching rows.
         // Only the first match is taken, so any further rows for the same return are neither read
         // nor changed.
         ds750_044 = (ds750_044)_objDsContanier.Load(ds750_044, ds750_044._750_044.TableName, enmConditions, condition, out drs750_044, true);
         // No stored row means a new row is built here. It stays detached, so every "RowState ==
         // Detached" test below reads as "row created in this call". It joins bridator table only if
         // AreaUpd is true when checked later. Sys_NumDic is parsed from KeyDic, so a non-numeric
         // key throws FormatException here.
         if (drs750_044 == null || drs750_044.Length == 0)
         {
            dr750_044 = ds750_044._750_044.New_750_044Row();
            dr750_044.ChiavePadre = _drAnagragrafica750.KeyDic;
            dr750_044.ChiaveCustom = "044";
            dr750_044.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
            dr750_044.Sys_NumDic = int.Parse(dr750_044.ChiavePadre);
            dr750_044.AreaUpd = false;
         }
         else
            dr750_044 = (ds750_044._750_044Row)drs750_044[0];

         // A stored 044 row with QuadroChiuso "X" stops the whole transfer. The else branch holds
         // all four sections and the final _WriteDataChkListContab call, so nothing from dr is
         // copied and only _intFlagQuadroChiuso is set.
         if (dr750_044.QuadroChiuso == "X")
         {
            _intFlagQuadroChiuso = 14;
         }
         else
         {
            // The handler is attached before any 044 field is written and removed after the
            // AreaUpd step. Every assignment in between reaches it unless SuspendHandler is raised
            // around that assignment.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr750_044);

            // Example: a new row always takes G1DesAt and G1Codif. A stored row takes them only
            // when X803_RipCodif is true and the code is not blank, so a G1Codif of "   " trims to
            // "" and the stored values stay.
            if (dr750_044.RowState == DataRowState.Detached || (obj750RGRow.X803_RipCodif && obj750RGRow.X803_G1Codif.Trim() != ""))
            {
               dr750_044.G1DesAt = obj750RGRow.X803_G1DesAt;
               dr750_044.G1Codif = obj750RGRow.X803_G1Codif;
            }

            // Here and in the next three guarded blocks, a new row always takes the imported
            // value. A stored row takes it only when the matching transfer flag is true: TraStudi,
            // VarAttG or TraPlusv. BarArt has no flag, so a stored BarArt is never overwritten.
            if (dr750_044.RowState == DataRowState.Detached || obj750RGRow.X803_TraStudi)
            {
               // SuspendHandler is raised only around this one assignment, so the ColorId handler
               // skips it. It is lowered again before the next field; keep every such pair tight
               // around bridator assignment.
               _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
               dr750_044.CausaEsclStudi = Calcoli.ValShort(obj750RGRow.X803_CausaEsclStudi.ToString());
               _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            }
            if (dr750_044.RowState == DataRowState.Detached || obj750RGRow.X803_VarAttG)
            {
               dr750_044.CodCom = obj750RGRow.X803_CodCom;
               dr750_044.ComAt = obj750RGRow.X803_ComAt;
               dr750_044.ProAt = obj750RGRow.X803_ProAt;
               dr750_044.IndAt = obj750RGRow.X803_IndAt;
               dr750_044.CapAt = obj750RGRow.X803_CapAt;
            }
            if (dr750_044.RowState == DataRowState.Detached)
               dr750_044.BarArt = Tracont.OkBarr(obj750RGRow.X803_BarArt);

            // From here on most 044 fields are copied on every run, overwriting stored values
            // whatever the flags say. The Rit* fields and later RicVendPrest and AltriRicProv are
            // assigned directly, and the rest go through Calcoli.ValLong or ValShort applied to
            // the value's string form.
            dr750_044.RitPrec = obj750RGRow.X803_RitPrec;
            dr750_044.RitProv = obj750RGRow.X803_RitProv;
            dr750_044.RitAtt = obj750RGRow.X803_RitAtt;
            dr750_044.RitBonifici = obj750RGRow.X803_RitBonifici;
            dr750_044.AV_CreFondC1 = Calcoli.ValLong(obj750RGRow.X803_AV_CreFondC1.ToString());
            dr750_044.AV_CreAltriC1 = Calcoli.ValLong(obj750RGRow.X803_AV_CreAltriC1.ToString());
            dr750_044.RicArt85_c2 = Calcoli.ValLong(obj750RGRow.X803_RicArt85_c2.ToString());
            dr750_044.RicArt85_c1 = Calcoli.ValLong(obj750RGRow.X803_RicArt85_c1.ToString());
            dr750_044.RicArt85_Agrit = Calcoli.ValLong(obj750RGRow.X803_RicArt85_Agrit.ToString());
            dr750_044.RicArt85_Enotu = Calcoli.ValLong(obj750RGRow.X803_RicArt85_Enotu.ToString());
            dr750_044.RicArt85_DedForf = Calcoli.ValLong(obj750RGRow.X803_RicArt85_DedForf.ToString());
            dr750_044.RicaviAggio = Calcoli.ValLong(obj750RGRow.X803_RicaviAggio.ToString());
            dr750_044.RicaviRinno = Calcoli.ValLong(obj750RGRow.X803_RicaviRinno.ToString());
            dr750_044.RicArt85_c1094 = Calcoli.ValLong(obj750RGRow.X803_RicArt85_c1094.ToString());
            dr750_044.RicArt85_FlagDed = Calcoli.ValShort(obj750RGRow.X803_RicArt85_FlagDed.ToString());
            dr750_044.AltriRicavi = Calcoli.ValLong(obj750RGRow.X803_AltriRicavi.ToString());
            dr750_044.PlusvCessPartecip = Calcoli.ValLong(obj750RGRow.X803_PlusvCessPartecip.ToString());
            dr750_044.AltriRicArt85c1 = Calcoli.ValLong(obj750RGRow.X803_AltriRicArt85c1.ToString());
            dr750_044.RicAltro = Calcoli.ValLong(obj750RGRow.X803_RicAltro.ToString());

            dr750_044.PlusvRamoAz_c1 = Calcoli.ValLong(obj750RGRow.X803_PlusvRamoAz_c1.ToString());
            dr750_044.IncrLavInterni = Calcoli.ValLong(obj750RGRow.X803_IncrLavInterni.ToString());
            dr750_044.UtPerdLeaseBack = Calcoli.ValLong(obj750RGRow.X803_UtPerdLeaseBack.ToString());
            dr750_044.PlusvPartImp = Calcoli.ValLong(obj750RGRow.X803_PlusvPartImp.ToString());
            dr750_044.AltriCompPos = Calcoli.ValLong(obj750RGRow.X803_AltriCompPos.ToString());
            dr750_044.VarAumVal01 = Calcoli.ValLong(obj750RGRow.X803_VarAumVal01.ToString());
            dr750_044.VarAumVal04 = Calcoli.ValLong(obj750RGRow.X803_VarAumVal04.ToString());
            dr750_044.VarAumVal06 = Calcoli.ValLong(obj750RGRow.X803_VarAumVal06.ToString());

            dr750_044.RedditoDaTrust = Calcoli.ValLong(obj750RGRow.X803_RedditoDaTrust.ToString());

            dr750_044.RecRetiImprese = Calcoli.ValLong(obj750RGRow.X803_RecRetiImprese.ToString());


            // TraPlusv guards only PlusvResidenzaEstero; the VarAumVal fields around it are
            // written unconditionally.
            if (dr750_044.RowState == DataRowState.Detached || obj750RGRow.X803_TraPlusv)
               dr750_044.PlusvResidenzaEstero = Calcoli.ValLong(obj750RGRow.X803_PlusvResidenzaEstero.ToString());

            dr750_044.VarAumVal12 = Calcoli.ValLong(obj750RGRow.X803_VarAumVal12.ToString());
            dr750_044.VarAumVal13 = Calcoli.ValLong(obj750RGRow.X803_VarAumVal13.ToString());
            dr750_044.VarAumVal14 = Calcoli.ValLong(obj750RGRow.X803_VarAumVal14.ToString());
            dr750_044.VarAumVal15 = Calcoli.ValLong(obj750RGRow.X803_VarAumVal15.ToString());
            dr750_044.VarAumVal21 = Calcoli.ValLong(obj750RGRow.X803_VarAumVal21.ToString());

            dr750_044.EsistInizialiArt92 = Calcoli.ValLong(obj750RGRow.X803_EsistInizialiArt92.ToString());
            dr750_044.EsistInizialiArt93 = Calcoli.ValLong(obj750RGRow.X803_EsistInizialiArt93.ToString());
            dr750_044.EsistInizialiArt94 = Calcoli.ValLong(obj750RGRow.X803_EsistInizialiArt94.ToString());
            dr750_044.CostiMatPrime = Calcoli.ValLong(obj750RGRow.X803_CostiMatPrime.ToString());
            dr750_044.CostiAggFisso = Calcoli.ValLong(obj750RGRow.X803_CostiAggFisso.ToString());

            dr750_044.CostiAggDistr = Calcoli.ValLong(obj750RGRow.X803_CostiAggDistr.ToString());
            dr750_044.CostiDistr = Calcoli.ValLong(obj750RGRow.X803_CostiDistr.ToString());


            dr750_044.CompNoAff = Calcoli.ValLong(obj750RGRow.X803_CompNoAff.ToString());
            dr750_044.CompNoAffNoAmm = Calcoli.ValLong(obj750RGRow.X803_CompNoAffNoAmm.ToString());
            dr750_044.FondiPrev = Calcoli.ValLong(obj750RGRow.X803_FondiPrev.ToString());
            dr750_044.CostiAmmSociSP = Calcoli.ValLong(obj750RGRow.X803_CostiAmmSociSP.ToString());
            dr750_044.AltreSpLavDip = Calcoli.ValLong(obj750RGRow.X803_AltreSpLavDip.ToString());
            dr750_044.SpeTrasCorr = Calcoli.ValLong(obj750RGRow.X803_SpeTrasCorr.ToString());
            dr750_044.G15DiCuiProf = Calcoli.ValLong(obj750RGRow.X803_G15DiCuiProf.ToString());
            dr750_044.G15CoCoCo = Calcoli.ValLong(obj750RGRow.X803_G15CoCoCo.ToString());
            dr750_044.UtiliAssociati = Calcoli.ValLong(obj750RGRow.X803_UtiliAssociati.ToString());

            dr750_044.QuoteAmmortamento = Calcoli.ValLong(obj750RGRow.X803_QuoteAmmortamento.ToString());
            dr750_044.AmmBeniMobili = Calcoli.ValLong(obj750RGRow.X803_AmmBeniMobili.ToString());
            dr750_044.BeniNoSupEuro516 = Calcoli.ValLong(obj750RGRow.X803_BeniNoSupEuro516.ToString());
            dr750_044.CanoniLocFinanziaria = Calcoli.ValLong(obj750RGRow.X803_CanoniLocFinanziaria.ToString());
            dr750_044.NumAutoMoto = Calcoli.ValShort(obj750RGRow.X803_NumAutoMoto);

            // Example: with X803_DedForfAut equal to zero, neither FlagDedArt66c5 nor DedForfAut
            // is written, so a stored row keeps both old values. With a nonzero amount, the flag
            // is set to 1 with the handler suspended, and then the amount is written with the
            // handler active. Nothing here ever sets the flag back to 0.
            if (obj750RGRow.X803_DedForfAut != decimal.Zero)
            {
               _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
               dr750_044.FlagDedArt66c5 = 1;
               _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
               dr750_044.DedForfAut = Calcoli.ValLong(obj750RGRow.X803_DedForfAut.ToString());
            }

            // Same pattern as the block above, for FlagDedRegione and DedAutoRegione, with the
            // flag written before the amount.
            if (obj750RGRow.X803_DedAutoRegione != decimal.Zero)
            {
               _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
               dr750_044.FlagDedRegione = 1;
               _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
               dr750_044.DedAutoRegione = Calcoli.ValLong(obj750RGRow.X803_DedAutoRegione.ToString());
            }


            dr750_044.CostiGodiTerzi = Calcoli.ValLong(obj750RGRow.X803_CostiGodiTerzi.ToString());
            dr750_044.CanoniImmobili = Calcoli.ValLong(obj750RGRow.X803_CanoniImmobili.ToString());
            dr750_044.BeniLocNoFin = Calcoli.ValLong(obj750RGRow.X803_BeniLocNoFin.ToString());

            dr750_044.MinusvOrd = Calcoli.ValLong(obj750RGRow.X803_MinusvOrd.ToString());
            dr750_044.MinusvCessPart = Calcoli.ValLong(obj750RGRow.X803_MinusvCessPart.ToString());
            dr750_044.AltreSpPiuEsDed = Calcoli.ValLong(obj750RGRow.X803_AltreSpPiuEsDed.ToString());
            dr750_044.SpeRappDed100 = Calcoli.ValLong(obj750RGRow.X803_SpeRappDed100.ToString());
            dr750_044.SpeDedParziale = Calcoli.ValLong(obj750RGRow.X803_SpeDedParziale.ToString());

            dr750_044.RicVendPrest = obj750RGRow.X803_RicVendPrest;
            dr750_044.AltriRicProv = obj750RGRow.X803_AltriRicProv;

            dr750_044.SpeAlb = Calcoli.ValLong(obj750RGRow.X803_SpeAlb.ToString());
            dr750_044.AltreSpDedRicavi = Calcoli.ValLong(obj750RGRow.X803_AltreSpDedRicavi.ToString());
            dr750_044.SpManutDedEs = Calcoli.ValLong(obj750RGRow.X803_SpManutDedEs.ToString());
            dr750_044.ManFabImmob = Calcoli.ValLong(obj750RGRow.X803_ManFabImmob.ToString());
            dr750_044.SpAcqServizi = Calcoli.ValLong(obj750RGRow.X803_SpAcqServizi.ToString());
            dr750_044.AltriCostiServ = Calcoli.ValLong(obj750RGRow.X803_AltriCostiServ.ToString());
            dr750_044.CostiGodBeniTerzi = Calcoli.ValLong(obj750RGRow.X803_CostiGodBeniTerzi.ToString());
            dr750_044.ContributiSoloLav = Calcoli.ValLong(obj750RGRow.X803_ContributiSoloLav.ToString());
            dr750_044.RimbSpeseAmm = Calcoli.ValLong(obj750RGRow.X803_RimbSpeseAmm.ToString());
            dr750_044.AmmCostiPlur = Calcoli.ValLong(obj750RGRow.X803_AmmCostiPlur.ToString());
            dr750_044.AccOneriDiv = Calcoli.ValLong(obj750RGRow.X803_AccOneriDiv.ToString());

            dr750_044.UtiPerdCambiDed = Calcoli.ValLong(obj750RGRow.X803_UtiPerdCambiDed.ToString());
            dr750_044.PerdCreditiDed = Calcoli.ValLong(obj750RGRow.X803_PerdCreditiDed.ToString());
            dr750_044.RivGiornaliCanc = Calcoli.ValLong(obj750RGRow.X803_RivGiornaliCanc.ToString());
            dr750_044.SpPromozionali = Calcoli.ValLong(obj750RGRow.X803_SpPromozionali.ToString());
            dr750_044.CompNegTrasf = Calcoli.ValLong(obj750RGRow.X803_CompNegTrasf.ToString());
            dr750_044.MinConvProd = Calcoli.ValLong(obj750RGRow.X803_MinConvProd.ToString());
            dr750_044.ImposteTasse = Calcoli.ValLong(obj750RGRow.X803_ImposteTasse.ToString());
            dr750_044.OneriDivGest = Calcoli.ValLong(obj750RGRow.X803_OneriDivGest.ToString());
            dr750_044.AltriCompNeg = Calcoli.ValLong(obj750RGRow.X803_AltriCompNeg.ToString());

            dr750_044.VarDimVal02 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal02.ToString());
            dr750_044.VarDimVal04 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal04.ToString());
            dr750_044.VarDimVal06 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal06.ToString());
            dr750_044.VarDimVal12 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal12.ToString());
            dr750_044.VarDimVal20 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal20.ToString());
            dr750_044.VarDimVal22 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal22.ToString());
            dr750_044.ImuDed = Calcoli.ValLong(obj750RGRow.X803_ImuDed.ToString());
            dr750_044.VarDimVal26 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal26.ToString());
            dr750_044.VarDimVal27 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal27.ToString());
            dr750_044.VarDimVal28 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal28.ToString());
            dr750_044.VarDimVal29 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal29.ToString());
            dr750_044.VarDimVal34 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal34.ToString());
            dr750_044.VarDimVal36 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal36.ToString());
            dr750_044.VarDimVal37 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal37.ToString());
            dr750_044.VarDimVal38 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal38.ToString());
            dr750_044.VarDimVal42 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal42.ToString());
            dr750_044.VarDimVal43 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal43.ToString());
            dr750_044.VarDimVal44 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal44.ToString());
            dr750_044.VarDimVal45 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal45.ToString());
            dr750_044.VarDimVal47 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal47.ToString());
            dr750_044.VarDimVal49 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal49.ToString());
            dr750_044.VarDimVal50 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal50.ToString());
            dr750_044.VarDimVal51 = Calcoli.ValLong(obj750RGRow.X803_VarDimVal51.ToString());
            dr750_044.BonusCap = Calcoli.ValLong(obj750RGRow.X803_BonusCap.ToString());
            dr750_044.PatentBox_c2 = Calcoli.ValLong(obj750RGRow.X803_PatentBox_c2.ToString());

            dr750_044.EsenteDoc = Calcoli.ValLong(obj750RGRow.X803_EsenteDoc.ToString());
            dr750_044.EsenteNaviInt = Calcoli.ValLong(obj750RGRow.X803_EsenteNaviInt.ToString());
            dr750_044.EsenteNaviIntPlus = Calcoli.ValLong(obj750RGRow.X803_EsenteNaviIntPlus.ToString());
            dr750_044.EsNaviPescaC3 = Calcoli.ValLong(obj750RGRow.X803_EsNaviPescaC3.ToString());

            dr750_044.ReddPart_TOT = Calcoli.ValLong(obj750RGRow.X803_ReddPart_TOT.ToString());
            dr750_044.PerdPart_TOT = Calcoli.ValLong(obj750RGRow.X803_PerdPart_TOT.ToString());
            dr750_044.ProvEse_c1 = Calcoli.ValLong(obj750RGRow.X803_ProvEse_c1.ToString());
            dr750_044.InsusRimanenze = Tracont.OkBarr(obj750RGRow.X803_InsusRimanenze);
            dr750_044.RimFinaliArt92 = Calcoli.ValLong(obj750RGRow.X803_RimFinaliArt92.ToString());
            dr750_044.RimFinaliArt93 = Calcoli.ValLong(obj750RGRow.X803_RimFinaliArt93.ToString());
            dr750_044.RimFinaliArt94 = Calcoli.ValLong(obj750RGRow.X803_RimFinaliArt94.ToString());
            dr750_044.RimFinAggi = Calcoli.ValLong(obj750RGRow.X803_RimFinAggi.ToString());
            // When _bolFlagConversione is true, SpNewCostEsPrec keeps its stored value, or the
            // column default on a new row. Otherwise it is written with the handler suspended.
            // SpNewCostEsCorr below is always written, with the handler active.
            if (!_bolFlagConversione)
            {
               _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
               dr750_044.SpNewCostEsPrec = Calcoli.ValLong(obj750RGRow.X803_SpNewCostEsPrec.ToString());
               _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            }

            dr750_044.SpNewCostEsCorr = Calcoli.ValLong(obj750RGRow.X803_SpNewCostEsCorr.ToString());

            // Only a row whose AreaUpd is true by now is stored. The Detached test must come
            // before Add_750_044Row, because adding the row changes bridator RowState. The "X" flags
            // mark section G and the income computation as filled and ask for the return to be
            // recalculated.
            if (dr750_044.AreaUpd)
            {
               dr750_044.Provenienza = 2;
               if (dr750_044.RowState == DataRowState.Detached)
                  ds750_044._750_044.Add_750_044Row(dr750_044);
               // ControllaForzaturaQuadro is given ForzaQuadro and the dataset that now holds the
               // row, so it runs after the Add.
               _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr750_044.ForzaQuadro, ds750_044);
               _drQuadriCompilati750.RichG = "X";
               _drQuadriCompilati750.CompRedd = "X";
               _drQuadriCompilati750.Ricalcola750 = "X";
               // Each section's stored branch copies _shrTipoDichiarazione into _shrmTipoDich
               // right before _WriteChkListContab. When several sections change in one call,
               // _WriteChkListContab runs once per changed section.
               _shrmTipoDich = _shrTipoDichiarazione;
               _WriteChkListContab();
               _AggDatiUltVarQuaRERFRG();
            }
            // Once the handler is removed here, the later writes to dr750_044 in the 315 and 244
            // branches (Provenienza and AreaUpd) happen with no handler attached to that row.
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr750_044);
            #endregion
            #region quadro S
            // Section 007 is loaded with bridator own top-level condition and is not a child of 044, so
            // it never pulls the 044 row into bridator table. When changed, it marks RichS rather than
            // RichG and does not call _AggDatiUltVarQuaRERFRG.
            ds750_007 ds750_007 = new ds750_007();
            ds750_007._750_007Row dr750_007;
            DataRow[] drs750_007;
            ds750_007._750_007DataTable dt750_007 = ds750_007._750_007;
            _PrepareCondition(ds750_007._750_007.TableName, out enmConditions, out condition);
            ds750_007 = (ds750_007)_objDsContanier.Load(ds750_007, ds750_007._750_007.TableName, enmConditions, condition, out drs750_007, true);
            if (drs750_007 == null || drs750_007.Length == 0)
            {
               // A new 007 row gets the same return keys as a new 044 row but custom key "007". It
               // also parses KeyDic with int.Parse, so a non-numeric key throws here as well.
               dr750_007 = ds750_007._750_007.New_750_007Row();
               dr750_007.ChiavePadre = _drAnagragrafica750.KeyDic;
               dr750_007.ChiaveCustom = "007";
               dr750_007.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
               dr750_007.Sys_NumDic = int.Parse(dr750_007.ChiavePadre);
               dr750_007.AreaUpd = false;
            }
            else
               dr750_007 = (ds750_007._750_007Row)drs750_007[0];

            // The handler is attached for the 007 row on the same terms as for 044 and is removed
            // after its AreaUpd step.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr750_007);

            // The S24, S25, S118 and S119 figures are written on every run. Only S120VarCritVal is
            // guarded, by the new-row test or X803_TraVariazione.
            dr750_007.S24_c1Num = Calcoli.ValShort(obj750RGRow.X803_S24_c1Num);
            dr750_007.S24_c2Imp = Calcoli.ValLong(obj750RGRow.X803_S24_c2Imp.ToString());
            dr750_007.S24_c3Num = Calcoli.ValShort(obj750RGRow.X803_S24_c3Num);
            dr750_007.S24_c4Imp = Calcoli.ValLong(obj750RGRow.X803_S24_c4Imp.ToString());

            dr750_007.S25_c1Num = Calcoli.ValShort(obj750RGRow.X803_S25_c1Num);
            dr750_007.S25_c2Imp = Calcoli.ValLong(obj750RGRow.X803_S25_c2Imp.ToString());
            dr750_007.S25_c3Num = Calcoli.ValShort(obj750RGRow.X803_S25_c3Num);
            dr750_007.S25_c4Imp = Calcoli.ValLong(obj750RGRow.X803_S25_c4Imp.ToString());

            dr750_007.S118_c2Minusv = Calcoli.ValLong(obj750RGRow.X803_S118_c2Minusv.ToString());
            dr750_007.S119_c2Minusv = Calcoli.ValLong(obj750RGRow.X803_S119_c2Minusv.ToString());
            dr750_007.S119_c4Minusv = Calcoli.ValLong(obj750RGRow.X803_S119_c4Minusv.ToString());
            dr750_007.S119_c5Dividendi = Calcoli.ValLong(obj750RGRow.X803_S119_c5Dividendi.ToString());

            if (dr750_007.RowState == DataRowState.Detached || obj750RGRow.X803_TraVariazione)
            {
               _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
               dr750_007.S120VarCritVal = Tracont.OkBarr(obj750RGRow.X803_S120VarCritVal);
               _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            }

            // A changed 007 row sets RichS rather than RichG and never touches the 044 row, unlike
            // the 315 and 244 branches.
            if (dr750_007.AreaUpd)
            {
               if (dr750_007.RowState == DataRowState.Detached)
                  ds750_007._750_007.Add_750_007Row(dr750_007);
               _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr750_007.ForzaQuadro, ds750_007);
               _drQuadriCompilati750.RichS = "X";
               _drQuadriCompilati750.CompRedd = "X";
               _drQuadriCompilati750.Ricalcola750 = "X";
               _shrmTipoDich = _shrTipoDichiarazione;
               _WriteChkListContab();
            }

            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr750_007);
            #endregion
            #region quadro 315
            ds750_315 ds750_315 = new ds750_315();
            ds750_315._750_315Row dr750_315;
            DataRow[] drs750_315;
            ds750_315._750_315DataTable dt750_315 = ds750_315._750_315;
            // The two child sections use _PrepareConditionSon and pass false as Load's last
            // argument, where 044 and 007 use _PrepareCondition and true.
            _PrepareConditionSon(ds750_315._750_315.TableName, out enmConditions, out condition);
            ds750_315 = (ds750_315)_objDsContanier.Load(ds750_315, ds750_315._750_315.TableName, enmConditions, condition, out drs750_315, false);
            if (drs750_315 == null || drs750_315.Length == 0)
            {
               // A new child row is keyed to the return (KeyDic) and to bridator parent section "044".
               dr750_315 = ds750_315._750_315.New_750_315Row();
               dr750_315.ChiavePadreDic = _drAnagragrafica750.KeyDic;
               dr750_315.ChiavePadreCustom = "044";
               dr750_315.ChiaveCustom = "315";
               dr750_315.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
               dr750_315.Sys_NumDic = int.Parse(dr750_315.ChiavePadreDic);
               dr750_315.AreaUpd = false;
            }
            else
               dr750_315 = (ds750_315._750_315Row)drs750_315[0];

            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr750_315);

            // The nine Erog values are assigned directly with no conversion and no flag test, so a
            // stored 315 row is overwritten on every run.
            dr750_315.TotaleErog = obj750RGRow.X803_TotaleErog;
            dr750_315.ErogLibLettA = obj750RGRow.X803_ErogLibLettA;
            dr750_315.ErogLibLettB = obj750RGRow.X803_ErogLibLettB;
            dr750_315.ErogLibLettD = obj750RGRow.X803_ErogLibLettD;
            dr750_315.ErogLibLettG = obj750RGRow.X803_ErogLibLettG;
            dr750_315.ErogLibLettH = obj750RGRow.X803_ErogLibLettH;
            dr750_315.ErogLibLettO = obj750RGRow.X803_ErogLibLettO;
            dr750_315.ErogLibLettO_ter = obj750RGRow.X803_ErogLibLettO_ter;
            dr750_315.ErogLibLettDed = obj750RGRow.X803_ErogLibLettDed;
            if (dr750_315.AreaUpd)
            {
               // The 315 row hangs under section 044 (bridator parent custom key is "044"). A change
               // here therefore stamps the 044 row with Provenienza 2, even when the 044 figures
               // did not set AreaUpd on that row.
               dr750_044.Provenienza = 2;
               if (dr750_315.RowState == DataRowState.Detached)
                  ds750_315._750_315.Add_750_315Row(dr750_315);
               _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr750_315.ForzaQuadro, ds750_315);

               // A child row needs bridator parent stored with it. If the 044 row was created in this
               // call and never added because bridator own AreaUpd stayed false, it is forced to
               // AreaUpd true and added now. This only works because it runs after the 044 block.
               if (dr750_044.RowState == DataRowState.Detached)
               {
                  // AreaUpd is set before the Add so the 044 row enters the table already marked
                  // as updated. This write and Provenienza above happen after that row's handler
                  // was removed.
                  dr750_044.AreaUpd = true;
                  ds750_044._750_044.Add_750_044Row(dr750_044);
               }

               // Example: on a new return whose 044 figures leave AreaUpd false but whose 315 row
               // changes, both rows end up added and RichG, CompRedd and Ricalcola750 are set to
               // "X". _AggDatiUltVarQuaRERFRG is then called from here rather than from the 044
               // block.
               _drQuadriCompilati750.RichG = "X";
               _drQuadriCompilati750.CompRedd = "X";
               _drQuadriCompilati750.Ricalcola750 = "X";
               _shrmTipoDich = _shrTipoDichiarazione;
               _WriteChkListContab();
               _AggDatiUltVarQuaRERFRG();
            }
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr750_315);
            #endregion
            #region quadro 244
            ds750_244 ds750_244 = new ds750_244();
            ds750_244._750_244Row dr750_244;
            DataRow[] drs750_244;
            ds750_244._750_244DataTable dt750_244 = ds750_244._750_244;
            _PrepareConditionSon(ds750_244._750_244.TableName, out enmConditions, out condition);
            ds750_244 = (ds750_244)_objDsContanier.Load(ds750_244, ds750_244._750_244.TableName, enmConditions, condition, out drs750_244, false);
            if (drs750_244 == null || drs750_244.Length == 0)
            {
               // A new 244 row is keyed like a new 315 row, to the return and to parent section
               // "044", with its own custom key "244".
               dr750_244 = ds750_244._750_244.New_750_244Row();
               dr750_244.ChiavePadreDic = _drAnagragrafica750.KeyDic;
               dr750_244.ChiavePadreCustom = "044";
               dr750_244.ChiaveCustom = "244";
               dr750_244.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
               dr750_244.Sys_NumDic = int.Parse(dr750_244.ChiavePadreDic);
               dr750_244.AreaUpd = false;
            }
            else
               dr750_244 = (ds750_244._750_244Row)drs750_244[0];

            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr750_244);

            // FlagComp and, further down, EsenteIva pass through Tracont.OkBarr, as BarArt and
            // InsusRimanenze do in section 044. The numeric fields go through Calcoli.ValLong.
            dr750_244.FlagComp = Tracont.OkBarr(obj750RGRow.X803_FlagComp);
            dr750_244.CompPosZ901 = Calcoli.ValLong(obj750RGRow.X803_CompPosZ901.ToString());
            dr750_244.CompPosZ902 = Calcoli.ValLong(obj750RGRow.X803_CompPosZ902.ToString());
            dr750_244.CompPosZ903 = Calcoli.ValLong(obj750RGRow.X803_CompPosZ903.ToString());
            dr750_244.CompPosZ904 = Calcoli.ValLong(obj750RGRow.X803_CompPosZ904.ToString());

            dr750_244.EsIniOpere = Calcoli.ValLong(obj750RGRow.X803_EsIniOpere.ToString());
            dr750_244.EsistenzeIniAggi = Calcoli.ValLong(obj750RGRow.X803_EsistenzeIniAggi.ToString());
            dr750_244.EsIniMerci_Tot = Calcoli.ValLong(obj750RGRow.X803_EsIniMerci_Tot.ToString());
            dr750_244.BeniLocFin = Calcoli.ValLong(obj750RGRow.X803_BeniLocFin.ToString());
            dr750_244.AltriBeniStrum = Calcoli.ValLong(obj750RGRow.X803_AltriBeniStrum.ToString());

            dr750_244.EsenteIva = Tracont.OkBarr(obj750RGRow.X803_EsenteIva);
            // Example: when ChkLst_TraIvaYes is "X", VolAff, AltreOp, Iva and AltraIva are not
            // written and a stored row keeps them. Any other value, including an empty string,
            // lets all four be copied from the import.
            if (_drQuadriCompilati750.ChkLst_TraIvaYes != "X")
            {
               dr750_244.VolAff = Calcoli.ValLong(obj750RGRow.X803_VolAff.ToString());
               dr750_244.AltreOp = Calcoli.ValLong(obj750RGRow.X803_AltreOp.ToString());
               dr750_244.Iva = Calcoli.ValLong(obj750RGRow.X803_Iva.ToString());
               dr750_244.AltraIva = Calcoli.ValLong(obj750RGRow.X803_AltraIva.ToString());
            }

            dr750_244.SplitPayment = Calcoli.ValLong(obj750RGRow.X803_SplitPayment.ToString());
            dr750_244.IvaDiCuiAnniPrec = Calcoli.ValLong(obj750RGRow.X803_IvaDiCuiAnniPrec.ToString());
            dr750_244.IvaDiCuiAnnoCorr = Calcoli.ValLong(obj750RGRow.X803_IvaDiCuiAnnoCorr.ToString());
            dr750_244.IvaIntrattenimento = Calcoli.ValLong(obj750RGRow.X803_IvaIntrattenimento.ToString());
            dr750_244.F32_StudiB = Calcoli.ValLong(obj750RGRow.X803_F32_StudiB.ToString());
            dr750_244.F35_StudiC = Calcoli.ValLong(obj750RGRow.X803_F35_StudiC.ToString());
            dr750_244.EsistenzeIniAggi = Calcoli.ValLong(obj750RGRow.X803_EsistenzeIniAggi.ToString());
            dr750_244.EsIniMerci_Tot = Calcoli.ValLong(obj750RGRow.X803_EsIniMerci_Tot.ToString());

            if (dr750_244.AreaUpd)
            {
               if (dr750_244.RowState == DataRowState.Detached)
                  ds750_244._750_244.Add_750_244Row(dr750_244);
               // For section 244 the forced check is given the row's ForzaDati value, whereas the
               // other three sections pass ForzaQuadro.
               _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr750_244.ForzaDati, ds750_244);

               // Same parent rule as for section 315. A changed 244 row pulls a still-detached 044
               // row into bridator table. If section 315 already added it, RowState is no longer
               // Detached, so it is not added twice.
               if (dr750_044.RowState == DataRowState.Detached)
               {
                  dr750_044.AreaUpd = true;
                  ds750_044._750_044.Add_750_044Row(dr750_044);
               }

               _drQuadriCompilati750.RichG = "X";
               _drQuadriCompilati750.CompRedd = "X";
               _drQuadriCompilati750.Ricalcola750 = "X";
               _shrmTipoDich = _shrTipoDichiarazione;
               _WriteChkListContab();
               _AggDatiUltVarQuaRERFRG();
            }
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr750_244);
            #endregion

            // This runs once per call after all four sections, whether or not any of them was
            // stored. It is skipped only when the 044 section is closed.
            _WriteDataChkListContab();
         }
      }
   }
}
