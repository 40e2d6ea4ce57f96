/*
 * Copies one source row of the X802RFSoc transfer table into a 760_072 declaration row, field by
 * field, reading each value through OkCampoLong, OkCampoShort, OkCampoString or OkCampoDecimal.
 * The single method _WriteRF first attaches the ColorId handler to the target row and opens a
 * shadow. It then writes the fixed areas, the variable areas and the newer fields, switching
 * ColorId.SuspendHandler on and off around groups of writes. Some fields are written only for a
 * new (Detached) row or when a matching X802 flag is set, and some are skipped while
 * _bolFlagConversione is set. When the row reports AreaUpd and _bolWriteQua is set, the rows are
 * attached to their datasets and the shared filled-sections row is marked; otherwise edits to an
 * existing row are rejected and the shadow restored, and the method ends by closing the shadow and
 * removing the handler.
 */
using System.Data;
using System.Windows.Forms;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_Utility;
using Bridator.p760.Base.Serv_Persistenza;
using RALNELIA.p760.Base.Serv_PerSysTracont;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    ///<summary>
    /// Classe per gestire il trasferimento dati nella dichiarazione SC - frame F
    /// </summary>
    /// <remarks>
    /// <strong>Data:</strong> 23/02/2016<br />
    /// <strong>Versione:</strong> 01.00.00<br />
    /// </remarks>
    public partial class DoapTra760
    {
        #region    ========== Metodi privati della classe ==========
        #region    private void _WriteRF(ds760_072 ds072, ds760_039 ds039, ds760_072._760_072Row dr072, ds760_039._760_039Row dr039, dsTmpTraSC.X802RFSocRow drX802, dsTmpTraSC.X802RFSocDataTable dtX802, string strBil, string strProsp)
        /// <summary>
        /// Metodo di scrittura del frame F
        /// </summary>
        /// <param name="ds072">dataset 072.</param>
        /// <param name="ds039">dataset 039.</param>
        /// <param name="dr072">datarow 072.</param>
        /// <param name="dr039">datarow 039.</param>
        /// <param name="drX802">datarow 802.</param>
        /// <param name="dtX802">datatable 802.</param>
        /// <param name="strBil">stringa tipo bilancio.</param>
        /// <param name="strProsp">stringa su prospetto.</param>
        /// <remarks>
        /// <strong>Data:</strong> 23/02/2016<br />
        /// <strong>Versione:</strong> 01.00.00<br />
        /// </remarks>
        private void _WriteRF(ds760_072 ds072, ds760_039 ds039, ds760_072._760_072Row dr072, ds760_039._760_039Row dr039, dsTmpTraSC.X802RFSocRow drX802, dsTmpTraSC.X802RFSocDataTable dtX802, string strBil
            , string strProsp)
        {
            #region crea evento - 18/07/2016
            // Attaches the ColorId handler to the target row before any field is written, so every
            // later assignment happens with it in place. RemoveEventHandler at the end of the
            // method undoes this, and every path out of the method needs that matching removal.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr072);
            // Opens a shadow on the handler. At the end it is restored first when _bolWriteQua is
            // false, and closed in every case.
            _objTrasferimentiEventHandler.ColorId.CreateShadow();
            #endregion crea evento
            #region aree fisse
            // These three fields are copied unconditionally and with the handler active, so an
            // existing row's values are replaced by whatever OkCampoLong returns for the source
            // columns.
            dr072.RicProv_S24 = OkCampoLong(drX802, dtX802.X802_RicProv_S24Column);
            dr072.RicProvAttIst_S25 = OkCampoLong(drX802, dtX802.X802_RicProvAttIst_S25Column);
            dr072.SpeseCompNeg_S26 = OkCampoLong(drX802, dtX802.X802_SpeseCompNeg_S26Column);
            // From here to the reset below, the SocEnte-dependent fields and CausaEsclStudi are
            // written while SuspendHandler is true. The reset must follow them, or the later
            // writes would also run suspended.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            // During a conversion the previous-year value SpNewCostEsPrec is left as it is. The
            // current-year value below is copied in either case.
            if (!_bolFlagConversione)
            {
                // Only applies when SocEnte is exactly 1. For SocEnte 0 neither SpNewCost field is
                // touched, and the end of the method picks its branch on the same field.
                if (_drAnagragrafica760.SocEnte == 1) dr072.SpNewCostEsPrec = OkCampoLong(drX802, dtX802.X802_S101EsPrecColumn);
            }
            if (_drAnagragrafica760.SocEnte == 1) dr072.SpNewCostEsCorr = OkCampoLong(drX802, dtX802.X802_S101EsCorrColumn);
            // CausaEsclStudi, read as a short, is set for a row that is not yet in a table
            // (Detached) or when the source row's X802_TraStudi flag is true. An existing row with
            // the flag false keeps its value.
            if ((dr072.RowState == DataRowState.Detached)
            || drX802.X802_TraStudi)
                dr072.CausaEsclStudi = OkCampoShort(drX802, dtX802.X802_CausaEsclStudiColumn);
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            // By C# precedence this reads Detached || (X802_RipCodif && F1Codif not null or
            // empty). A new row always passes; an existing row passes only when RipCodif is set
            // and the source code is present, so an empty source code never blanks an existing
            // one.
            if (dr072.RowState == DataRowState.Detached
            || drX802.X802_RipCodif && !string.IsNullOrEmpty(drX802.X802_F1Codif))
            {
                // Even when the outer test passes, conversion runs leave F1DesAt and F1Codif
                // untouched.
                if (!_bolFlagConversione)
                {
                    dr072.F1DesAt = OkCampoString(drX802, dtX802.X802_F1DesAtColumn);
                    dr072.F1Codif = OkCampoString(drX802, dtX802.X802_F1CodifColumn);
                }
            }
            // Activity address fields are considered for a new row, or when X802_VarAtt is true on
            // the source row.
            if (dr072.RowState == DataRowState.Detached
            || drX802.X802_VarAtt)
            {
                // They are written outside conversion, and also during a conversion when
                // _bolFlagConvDaFileTelem is set. A conversion with that flag clear skips all
                // five.
                if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
                {
                    dr072.CodCom = OkCampoString(drX802, dtX802.X802_CodComColumn);
                    dr072.ComAt = OkCampoString(drX802, dtX802.X802_ComAtColumn);
                    dr072.ProAt = OkCampoString(drX802, dtX802.X802_ProAtColumn);
                    dr072.IndAt = OkCampoString(drX802, dtX802.X802_IndAtColumn);
                    dr072.CapAt = OkCampoString(drX802, dtX802.X802_CapAtColumn);
                }
            }
            #endregion aree fisse
            #region aree variabili
            #region proventi - 09/02/2017
            // From here the variable areas are mostly straight copies: each field takes its X802
            // column whatever the value, zero included. The handler stays active until
            // SuspendHandler is set again before RicAltro.
            dr072.CorrIVA = OkCampoLong(drX802, dtX802.X802_CorrIVAColumn);
            dr072.SpeImmobili = OkCampoLong(drX802, dtX802.X802_SpeImmobiliColumn);
            dr072.AltriInt = OkCampoLong(drX802, dtX802.X802_AltriIntColumn);
            dr072.AltreImpInd = OkCampoLong(drX802, dtX802.X802_AltreImpIndColumn);
            dr072.OneriAltro = OkCampoLong(drX802, dtX802.X802_OneriAltroColumn);
            dr072.OneriInded = OkCampoLong(drX802, dtX802.X802_OneriIndedColumn);
            dr072.SpeseArt164 = OkCampoLong(drX802, dtX802.X802_SpeseArt164Column);
            #endregion proventi
            #region investimenti
            dr072.DiCuiLeasing = OkCampoLong(drX802, dtX802.X802_DiCuiLeasingColumn);
            dr072.MinusvNeg = OkCampoLong(drX802, dtX802.X802_MinusvNegColumn);
            dr072.AltreMinusv = OkCampoLong(drX802, dtX802.X802_AltreMinusvColumn);
            dr072.DiCuiAreaFinanz = OkCampoLong(drX802, dtX802.X802_DiCuiAreaFinanzColumn);
            dr072.MinusvEsenti = OkCampoLong(drX802, dtX802.X802_MinusvEsentiColumn);
            dr072.AmmNoDedBeniMat = OkCampoLong(drX802, dtX802.X802_AmmNoDedBeniMatColumn);
            dr072.AmmNoDedBeniNoMat = OkCampoLong(drX802, dtX802.X802_AmmNoDedBeniNoMatColumn);
            #endregion investimenti
            #region spese indeducibili
            dr072.CostiInd = OkCampoLong(drX802, dtX802.X802_CostiIndColumn);
            dr072.SpeRappInded = OkCampoLong(drX802, dtX802.X802_SpeRappIndedColumn);
            dr072.SpeRappDed100 = OkCampoLong(drX802, dtX802.X802_SpeRappDed100Column);
            dr072.SpeDedParziale = OkCampoLong(drX802, dtX802.X802_SpeDedParzialeColumn);
            dr072.SpeAlb = OkCampoLong(drX802, dtX802.X802_SpeAlbColumn);
            dr072.AltriAccSval = OkCampoLong(drX802, dtX802.X802_AltriAccSvalColumn);
            dr072.Art105_c1 = OkCampoLong(drX802, dtX802.X802_Art105_c1Column);
            #endregion spese indeducibili
            #region spese deducibili
            // The amount and its flag move together. A non-zero source amount sets
            // SpEccQuoDed_Flag to 1 with the handler suspended, then copies the amount with the
            // handler active. A zero source leaves both flag and amount on the row as they were,
            // so a previous non-zero amount stays.
            if (drX802.X802_SpEccQuotaDed != 0)
            {
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr072.SpEccQuoDed_Flag = 1;
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr072.SpEccQuotaDed = OkCampoLong(drX802, dtX802.X802_SpEccQuotaDedColumn);
            }
            #endregion spese deducibili
            #region variaz. in aumento
            // Increase variations are copied unconditionally. VarAumVal39 is the one field in this
            // group that depends on the row being new or on X802_TraVal39 being true.
            dr072.DiffCambiAum = OkCampoLong(drX802, dtX802.X802_DiffCambiAumColumn);
            dr072.VarDivAum = OkCampoLong(drX802, dtX802.X802_VarDivAumColumn);
            dr072.QuoLeaseBk_03 = OkCampoLong(drX802, dtX802.X802_QuoLeaseBk_03Column);
            dr072.QuoPlusvCess = OkCampoLong(drX802, dtX802.X802_QuoPlusvCessColumn);
            dr072.AltriEsPrec = OkCampoLong(drX802, dtX802.X802_AltriEsPrecColumn);
            dr072.NoROLFiscAum = OkCampoLong(drX802, dtX802.X802_NoROLFiscAumColumn);
            dr072.SpeTrasfContab = OkCampoLong(drX802, dtX802.X802_SpeTrasfContabColumn);
            dr072.VarAumVal04 = OkCampoLong(drX802, dtX802.X802_VarAumVal04Column);
            dr072.VarAumVal08 = OkCampoLong(drX802, dtX802.X802_VarAumVal08Column);
            dr072.VarAumVal14 = OkCampoLong(drX802, dtX802.X802_VarAumVal14Column);
            dr072.VarAumVal18 = OkCampoLong(drX802, dtX802.X802_VarAumVal18Column);
            dr072.VarAumVal29 = OkCampoLong(drX802, dtX802.X802_VarAumVal29Column);
            // Riepilogo - 29/12/2020
            if ((dr072.RowState == DataRowState.Detached)
            || drX802.X802_TraVal39)
                dr072.VarAumVal39 = OkCampoLong(drX802, dtX802.X802_VarAumVal39Column);
            dr072.VarAumVal40 = OkCampoLong(drX802, dtX802.X802_VarAumVal40Column);
            dr072.VarAumVal42 = OkCampoLong(drX802, dtX802.X802_VarAumVal42Column);
            dr072.VarAumVal56 = OkCampoLong(drX802, dtX802.X802_VarAumVal56Column);
            dr072.VarAumVal57 = OkCampoLong(drX802, dtX802.X802_VarAumVal57Column);
            dr072.VarAumVal58 = OkCampoLong(drX802, dtX802.X802_VarAumVal58Column);
            dr072.VarAumVal59 = OkCampoLong(drX802, dtX802.X802_VarAumVal59Column);
            dr072.VarAumVal60 = OkCampoLong(drX802, dtX802.X802_VarAumVal60Column);
            dr072.VarAumVal67 = OkCampoLong(drX802, dtX802.X802_VarAumVal67Column);
            dr072.VarAumVal69 = OkCampoLong(drX802, dtX802.X802_VarAumVal69Column);
            dr072.VarAumVal70 = OkCampoLong(drX802, dtX802.X802_VarAumVal70Column);
            dr072.VarAumVal71 = OkCampoLong(drX802, dtX802.X802_VarAumVal71Column);
            #endregion variaz. in aumento
            #region ritenute subite e crediti d'imposta
            // Suspension starts here and lasts through the whole decrease-variation block down to
            // VarAumVal50, where the reset closes it.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dr072.RicAltro = OkCampoLong(drX802, dtX802.X802_RicAltroColumn);
            dr072.Rim92_92b_93_94 = OkCampoLong(drX802, dtX802.X802_Rim92_92b_93_94Column);
            #endregion ritenute subite e crediti d'imposta
            #region variazioni di diminuaizone
            // Still suspended: these decrease-variation fields, the disalignment variations and
            // the VarAumVal values further down are all written while SuspendHandler is true.
            dr072.ImpCorrDiffAntInd = OkCampoLong(drX802, dtX802.X802_ImpCorrDiffAntIndColumn);
            dr072.EccRivDiffAnt = OkCampoLong(drX802, dtX802.X802_EccRivDiffAntColumn);
            dr072.ImpDiffEsPrec = OkCampoLong(drX802, dtX802.X802_ImpDiffEsPrecColumn);
            dr072.AmmNoDed102bis = OkCampoLong(drX802, dtX802.X802_AmmNoDed102bisColumn);
            dr072.AmmNoDed104 = OkCampoLong(drX802, dtX802.X802_AmmNoDed104Column);
            dr072.AltriAmmoInded = OkCampoLong(drX802, dtX802.X802_AltriAmmoIndedColumn);
            // Riepilogo - Variaz deriv. da disallineamenti
            dr072.VariazExArt_c1 = OkCampoLong(drX802, dtX802.X802_VariazExArt_c1Column);
            dr072.VariazExArt_c2 = OkCampoLong(drX802, dtX802.X802_VariazExArt_c2Column);
            dr072.VariazExArt_c3 = OkCampoLong(drX802, dtX802.X802_VariazExArt_c3Column);
            dr072.AltreSpSost = OkCampoLong(drX802, dtX802.X802_AltreSpSostColumn);
            dr072.AltreSpese = OkCampoLong(drX802, dtX802.X802_AltreSpeseColumn);
            dr072.SinistriAltro = OkCampoLong(drX802, dtX802.X802_SinistriAltroColumn);
            dr072.SinistriC3 = OkCampoLong(drX802, dtX802.X802_SinistriC3Column);
            dr072.Sinistri_c2 = OkCampoLong(drX802, dtX802.X802_Sinistri_c2Column);
            dr072.P_Rimanenza = OkCampoLong(drX802, dtX802.X802_P_RimanenzaColumn);
            dr072.P_Opere = OkCampoLong(drX802, dtX802.X802_P_OpereColumn);
            dr072.P_SedeMan = OkCampoLong(drX802, dtX802.X802_P_SedeManColumn);
            // These VarAumVal fields fall inside the suspended block, unlike VarAumVal04 to
            // VarAumVal71 written earlier with the handler active. Moving a line between the two
            // groups changes whether it is written suspended.
            dr072.VarAumVal01 = OkCampoLong(drX802, dtX802.X802_VarAumVal01Column);
            dr072.VarAumVal03 = OkCampoLong(drX802, dtX802.X802_VarAumVal03Column);
            dr072.VarAumVal05 = OkCampoLong(drX802, dtX802.X802_VarAumVal05Column);
            dr072.VarAumVal06 = OkCampoLong(drX802, dtX802.X802_VarAumVal06Column);
            dr072.VarAumVal07 = OkCampoLong(drX802, dtX802.X802_VarAumVal07Column);
            dr072.VarAumVal10 = OkCampoLong(drX802, dtX802.X802_VarAumVal10Column);
            dr072.VarAumVal11 = OkCampoLong(drX802, dtX802.X802_VarAumVal11Column);
            dr072.VarAumVal13 = OkCampoLong(drX802, dtX802.X802_VarAumVal13Column);
            dr072.VarAumVal15 = OkCampoLong(drX802, dtX802.X802_VarAumVal15Column);
            dr072.VarAumVal16 = OkCampoLong(drX802, dtX802.X802_VarAumVal16Column);
            dr072.VarAumVal17 = OkCampoLong(drX802, dtX802.X802_VarAumVal17Column);
            dr072.VarAumVal24 = OkCampoLong(drX802, dtX802.X802_VarAumVal24Column);
            dr072.VarAumVal25 = OkCampoLong(drX802, dtX802.X802_VarAumVal25Column);
            dr072.VarAumVal30 = OkCampoLong(drX802, dtX802.X802_VarAumVal30Column);
            dr072.VarAumVal31 = OkCampoLong(drX802, dtX802.X802_VarAumVal31Column);
            dr072.VarAumVal32 = OkCampoLong(drX802, dtX802.X802_VarAumVal32Column);
            dr072.VarAumVal33 = OkCampoLong(drX802, dtX802.X802_VarAumVal33Column);
            dr072.VarAumVal34 = OkCampoLong(drX802, dtX802.X802_VarAumVal34Column);
            dr072.VarAumVal35 = OkCampoLong(drX802, dtX802.X802_VarAumVal35Column);
            dr072.VarAumVal43 = OkCampoLong(drX802, dtX802.X802_VarAumVal43Column);
            dr072.VarAumVal44 = OkCampoLong(drX802, dtX802.X802_VarAumVal44Column);
            dr072.VarAumVal47 = OkCampoLong(drX802, dtX802.X802_VarAumVal47Column);
            dr072.VarAumVal48 = OkCampoLong(drX802, dtX802.X802_VarAumVal48Column);
            dr072.VarAumVal49 = OkCampoLong(drX802, dtX802.X802_VarAumVal49Column);
            dr072.VarAumVal50 = OkCampoLong(drX802, dtX802.X802_VarAumVal50Column);
            // Ends the suspension begun before RicAltro. The remaining variations below are again
            // written with the handler active.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            #endregion variazioni di diminuaizone
            #region altre variazioni
            dr072.UtiPar = OkCampoLong(drX802, dtX802.X802_UtiParColumn);
            dr072.UtiTraspUnico = OkCampoLong(drX802, dtX802.X802_UtiTraspUnicoColumn);
            dr072.ProvImmNoStrum = OkCampoLong(drX802, dtX802.X802_ProvImmNoStrumColumn);
            dr072.RisSinistriPerPrec = OkCampoLong(drX802, dtX802.X802_RisSinistriPerPrecColumn);
            dr072.RisTecniche_c3 = OkCampoLong(drX802, dtX802.X802_RisTecniche_c3Column);
            // ProvNoCompAltro is filled from the X802_ProvNoCompUnico column. The names differ, so
            // this mapping is fixed by this line alone.
            dr072.ProvNoCompAltro = OkCampoLong(drX802, dtX802.X802_ProvNoCompUnicoColumn);
            dr072.PlusvPartEs_DivSucc = OkCampoLong(drX802, dtX802.X802_PlusvPartEs_DivSuccColumn);
            dr072.DivIncassati = OkCampoLong(drX802, dtX802.X802_DivIncassatiColumn);
            dr072.DivEsclusi_DivSucc = OkCampoLong(drX802, dtX802.X802_DivEsclusi_DivSuccColumn);
            #endregion altre variazioni
            #region 27/06/2019
            // The blocks from here to ImuVersata follow the same rule: an unconditional copy with
            // the handler active.
            dr072.DivInc_BlackList = OkCampoLong(drX802, dtX802.X802_DivInc_BlackListColumn);
            dr072.DivEscl_BlackList = OkCampoLong(drX802, dtX802.X802_DivEscl_BlackListColumn);
            dr072.BonusCapEsente = OkCampoLong(drX802, dtX802.X802_BonusCapEsenteColumn);
            dr072.PatentBox_c2 = OkCampoLong(drX802, dtX802.X802_PatentBox_c2Column);
            dr072.EsenteImpSocC3 = OkCampoLong(drX802, dtX802.X802_EsenteImpSocC3Column);
            dr072.EsenteImpSocC4 = OkCampoLong(drX802, dtX802.X802_EsenteImpSocC4Column);
            dr072.EsNaviPescaC5 = OkCampoLong(drX802, dtX802.X802_EsNaviPescaC5Column);
            #endregion
            #region 13/12/2020
            dr072.DiffCambiDim = OkCampoLong(drX802, dtX802.X802_DiffCambiDimColumn);
            #endregion
            #region 17/11/2021
            dr072.C08C1093 = OkCampoLong(drX802, dtX802.X802_C08C1093Column);
            dr072.C08C1094 = OkCampoLong(drX802, dtX802.X802_C08C1094Column);
            dr072.C9AttAgri_ENC = OkCampoLong(drX802, dtX802.X802_C9AttAgri_ENCColumn);
            dr072.ImuVersata = OkCampoLong(drX802, dtX802.X802_ImuVersataColumn);
            #endregion
            #region 06/09/2022
            // Same flag-and-amount pattern as SpEccQuotaDed. A non-zero X802_DedForfAut sets
            // FlagDedArt66c5 to 1 while suspended, then copies the amount; zero leaves both
            // untouched.
            if (drX802.X802_DedForfAut != 0)
            {
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr072.FlagDedArt66c5 = 1;
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr072.DedForfAut = OkCampoLong(drX802, dtX802.X802_DedForfAutColumn);
            }
            #endregion
            #region 06/09/2022
            // Same pattern for DedAutoRegione and FlagDedRegione. The two blocks are independent,
            // so one call may set either flag, both or neither.
            if (drX802.X802_DedAutoRegione != 0)
            {
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr072.FlagDedRegione = 1;
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr072.DedAutoRegione = OkCampoLong(drX802, dtX802.X802_DedAutoRegioneColumn);
            }
            #endregion
            #region nuovi dati presi da 771
            // ATTENZIONE: da questa riga in poi nessuna istruzione può essere dopo il codice per la riga RF49
            // In questo caso, bisogna mettere il codice nella sezione I dei righi RQ o nella sezione H del rigo RU
            // 29/01/2021 - Scrivo campi nel frame trasferimento SC EDITORIA
            dr072.VarDivSucc99 = OkCampoLong(drX802, dtX802.X802_VarDivSucc99Column);
            // These fields are written with the handler active. The suspended tail of the method
            // only starts before Util95c6.
            dr072.NoROLFiscDim = OkCampoLong(drX802, dtX802.X802_NoROLFiscDimColumn);
            dr072.ImpIndirEsPrec = OkCampoLong(drX802, dtX802.X802_ImpIndirEsPrecColumn);
            dr072.CostiEsPrec = OkCampoLong(drX802, dtX802.X802_CostiEsPrecColumn);
            dr072.QuoLeaseBk_04 = OkCampoLong(drX802, dtX802.X802_QuoLeaseBk_04Column);
            dr072.VarDimVal04 = OkCampoLong(drX802, dtX802.X802_VarDimVal04Column);
            dr072.VarDimVal24 = OkCampoLong(drX802, dtX802.X802_VarDimVal24Column);
            dr072.VarDimVal37 = OkCampoLong(drX802, dtX802.X802_VarDimVal37Column);
            dr072.VarDimVal42 = OkCampoLong(drX802, dtX802.X802_VarDimVal42Column);
            dr072.VarDimVal50 = OkCampoLong(drX802, dtX802.X802_VarDimVal50Column);
            dr072.VarDimVal51 = OkCampoLong(drX802, dtX802.X802_VarDimVal51Column);
            dr072.VarDimVal52 = OkCampoLong(drX802, dtX802.X802_VarDimVal52Column);
            dr072.VarDimVal53 = OkCampoLong(drX802, dtX802.X802_VarDimVal53Column);
            dr072.VarDimVal55 = OkCampoLong(drX802, dtX802.X802_VarDimVal55Column);
            dr072.VarDimVal56 = OkCampoLong(drX802, dtX802.X802_VarDimVal56Column);
            dr072.VarDimVal57 = OkCampoLong(drX802, dtX802.X802_VarDimVal57Column);
            dr072.VarDimVal58 = OkCampoLong(drX802, dtX802.X802_VarDimVal58Column);
            dr072.VarDimVal59 = OkCampoLong(drX802, dtX802.X802_VarDimVal59Column);
            dr072.VarDimVal60 = OkCampoLong(drX802, dtX802.X802_VarDimVal60Column);
            dr072.VarDimVal61 = OkCampoLong(drX802, dtX802.X802_VarDimVal61Column);
            dr072.VarDimVal62 = OkCampoLong(drX802, dtX802.X802_VarDimVal62Column);
            dr072.VarDimVal63 = OkCampoLong(drX802, dtX802.X802_VarDimVal63Column);
            dr072.VarDimVal64 = OkCampoLong(drX802, dtX802.X802_VarDimVal64Column);
            dr072.VarDimVal65 = OkCampoLong(drX802, dtX802.X802_VarDimVal65Column);
            dr072.VarDimVal67 = OkCampoLong(drX802, dtX802.X802_VarDimVal67Column);
            dr072.VarDimVal70 = OkCampoLong(drX802, dtX802.X802_VarDimVal70Column);
            dr072.VarDimVal75 = OkCampoLong(drX802, dtX802.X802_VarDimVal75Column);
            dr072.VarDimVal76 = OkCampoLong(drX802, dtX802.X802_VarDimVal76Column);
            dr072.VarDimVal79 = OkCampoLong(drX802, dtX802.X802_VarDimVal79Column);
            dr072.VarDimVal80 = OkCampoLong(drX802, dtX802.X802_VarDimVal80Column);
            dr072.VarDimVal81 = OkCampoLong(drX802, dtX802.X802_VarDimVal81Column);
            dr072.VarDimVal86 = OkCampoLong(drX802, dtX802.X802_VarDimVal86Column);
            dr072.VarDimVal87 = OkCampoLong(drX802, dtX802.X802_VarDimVal87Column);
            dr072.VarDimVal88 = OkCampoLong(drX802, dtX802.X802_VarDimVal88Column);
            dr072.VarDimVal89 = OkCampoLong(drX802, dtX802.X802_VarDimVal89Column);
            dr072.VarDimVal91 = OkCampoLong(drX802, dtX802.X802_VarDimVal91Column);
            dr072.VarDimVal92 = OkCampoLong(drX802, dtX802.X802_VarDimVal92Column);
            dr072.VarDimVal93 = OkCampoLong(drX802, dtX802.X802_VarDimVal93Column);
            dr072.VarDimVal94 = OkCampoLong(drX802, dtX802.X802_VarDimVal94Column);
            // The retention fields, and most income-statement amounts further down, are read
            // through OkCampoDecimal rather than OkCampoLong.
            dr072.RitPrecC1 = OkCampoDecimal(drX802, dtX802.X802_RitPrecC1Column);
            dr072.RitProvC1 = OkCampoDecimal(drX802, dtX802.X802_RitProvC1Column);
            dr072.RitBonifici = OkCampoDecimal(drX802, dtX802.X802_RitBonificiColumn);
            dr072.RitAttC1 = OkCampoDecimal(drX802, dtX802.X802_RitAttC1Column);
            // F118_c4 is skipped during conversion, whatever the balance type.
            if (!_bolFlagConversione) dr072.F118_c4 = OkCampoLong(drX802, dtX802.X802_F118_c4Column);
            // strBil is compared as text. Only "0" or "1" allow F119_c5, and only outside
            // conversion; any other value, such as "2" or null, skips it.
            if (strBil == "0" || strBil == "1")
            {
                if (!_bolFlagConversione) dr072.F119_c5 = OkCampoLong(drX802, dtX802.X802_F119_c5Column);
            }
            // The F121 and totals fields are copied whatever strBil holds.
            dr072.F121_NoTras = OkCampoLong(drX802, dtX802.X802_F121_NoTrasColumn);
            dr072.F121_NoTrasAtt = OkCampoLong(drX802, dtX802.X802_F121_NoTrasAttColumn);
            dr072.F121_TrasAtt = OkCampoLong(drX802, dtX802.X802_F121_TrasAttColumn);
            dr072.TotOnPas = OkCampoLong(drX802, dtX802.X802_TotOnPasColumn);
            dr072.TotRicComp = OkCampoLong(drX802, dtX802.X802_TotRicCompColumn);
            dr072.TotRicNoTas = OkCampoLong(drX802, dtX802.X802_TotRicNoTasColumn);
            // AltriIntPassivi is another field skipped during conversion. The decimal
            // income-statement fields after it are copied in every case.
            if (!_bolFlagConversione) dr072.AltriIntPassivi = OkCampoLong(drX802, dtX802.X802_AltriIntPassiviColumn);
            dr072.RicVendPrest = OkCampoDecimal(drX802, dtX802.X802_RicVendPrestColumn);
            dr072.AltriRicProv = OkCampoDecimal(drX802, dtX802.X802_AltriRicProvColumn);
            dr072.ProvPart = OkCampoDecimal(drX802, dtX802.X802_ProvPartColumn);
            dr072.AltriProvFin = OkCampoDecimal(drX802, dtX802.X802_AltriProvFinColumn);
            dr072.DiffValCostProd = OkCampoDecimal(drX802, dtX802.X802_DiffValCostProdColumn);
            dr072.AmmImmobImm = OkCampoDecimal(drX802, dtX802.X802_AmmImmobImmColumn);
            dr072.AmmImmobMat = OkCampoDecimal(drX802, dtX802.X802_AmmImmobMatColumn);
            dr072.CanoniLeasing = OkCampoDecimal(drX802, dtX802.X802_CanoniLeasingColumn);
            dr072.DivSocEstCont = OkCampoDecimal(drX802, dtX802.X802_DivSocEstContColumn);
            dr072.TrasfAz = OkCampoDecimal(drX802, dtX802.X802_TrasfAzColumn);
            dr072.CreIscrImpCont = OkCampoDecimal(drX802, dtX802.X802_CreIscrImpContColumn);
            dr072.CreIscrImpColl = OkCampoDecimal(drX802, dtX802.X802_CreIscrImpCollColumn);
            dr072.CreIscrImpControl = OkCampoDecimal(drX802, dtX802.X802_CreIscrImpControlColumn);
            dr072.CreIscrImpSott = OkCampoDecimal(drX802, dtX802.X802_CreIscrImpSottColumn);
            dr072.CreIscrAltri = OkCampoDecimal(drX802, dtX802.X802_CreIscrAltriColumn);
            dr072.TitIscrImp = OkCampoDecimal(drX802, dtX802.X802_TitIscrImpColumn);
            dr072.TitIscrAttCirc = OkCampoDecimal(drX802, dtX802.X802_TitIscrAttCircColumn);
            dr072.ProvDivImpCont = OkCampoDecimal(drX802, dtX802.X802_ProvDivImpContColumn);
            dr072.ProvDivImpColl = OkCampoDecimal(drX802, dtX802.X802_ProvDivImpCollColumn);
            dr072.ProvDivImpControl = OkCampoDecimal(drX802, dtX802.X802_ProvDivImpControlColumn);
            dr072.ProvDivImpSott = OkCampoDecimal(drX802, dtX802.X802_ProvDivImpSottColumn);
            dr072.ProvDivImpAltri = OkCampoDecimal(drX802, dtX802.X802_ProvDivImpAltriColumn);
            dr072.IntPassFinCont = OkCampoDecimal(drX802, dtX802.X802_IntPassFinContColumn);
            dr072.IntPassFinColl = OkCampoDecimal(drX802, dtX802.X802_IntPassFinCollColumn);
            dr072.IntPassFinControl = OkCampoDecimal(drX802, dtX802.X802_IntPassFinControlColumn);
            dr072.IntPassFinSott = OkCampoDecimal(drX802, dtX802.X802_IntPassFinSottColumn);
            dr072.IntPassFinAltri = OkCampoDecimal(drX802, dtX802.X802_IntPassFinAltriColumn);
            dr072.IntPassCanLeasing = OkCampoDecimal(drX802, dtX802.X802_IntPassCanLeasingColumn);
            dr072.IntPassImm = OkCampoDecimal(drX802, dtX802.X802_IntPassImmColumn);
            // The same strBil test gates the equity and profit/loss fields. PatrimonioNetto,
            // UtileEserc and PerditaEserc are read as long, while UtileLordo and PerditaLordo are
            // read as decimal.
            if (strBil == "0" || strBil == "1")
            {
                dr072.PatrimonioNetto = OkCampoLong(drX802, dtX802.X802_PatrimonioNettoColumn);
                dr072.UtileLordo = OkCampoDecimal(drX802, dtX802.X802_UtileLordoColumn);
                dr072.UtileEserc = OkCampoLong(drX802, dtX802.X802_UtileEsercColumn);
                dr072.PerditaLordo = OkCampoDecimal(drX802, dtX802.X802_PerditaLordoColumn);
                dr072.PerditaEserc = OkCampoLong(drX802, dtX802.X802_PerditaEsercColumn);
            }
            // The CR_ fields and the loss-on-receivables fields are written only when strProsp is
            // exactly "1". For any other value the row keeps what it had in all of them.
            if (strProsp == "1")
            {
                // 29/01/2021 - Scrivo campi nel frame trasferimento SC EDITORIA
                if (dr072.RowState == DataRowState.Detached
                || drX802.X802_RipS64)                
                {
                    // Within this block, CR_AmmCompC1 and CR_AmmCompC2 also need a new row or
                    // X802_RipS64, and no conversion. C1 is written with the handler active and C2
                    // with it suspended.
                    if (!_bolFlagConversione)
                    {
                        dr072.CR_AmmCompC1 = OkCampoLong(drX802, dtX802.X802_CR_AmmCompC1Column);
                        _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                        dr072.CR_AmmCompC2 = OkCampoLong(drX802, dtX802.X802_CR_AmmCompC2Column);
                        _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                    }
                }
                // 29/01/2021 - Scrivo campi nel frame trasferimento SC EDITORIA
                dr072.CR_SvalC1 = OkCampoLong(drX802, dtX802.X802_CR_SvalC1Column);
                // CR_SvalC1, CR_RisFinC1 and CR_ValoreC1 are unconditional within the strProsp
                // block and written with the handler active.
                dr072.CR_RisFinC1 = OkCampoLong(drX802, dtX802.X802_CR_RisFinC1Column);
                dr072.CR_ValoreC1 = OkCampoLong(drX802, dtX802.X802_CR_ValoreC1Column);
                // Suspension wraps CR_RivCreC1 and the conditional CR_ValoreC2 write. It is lifted
                // before the PerditaCrediti and PerdNoRil fields.
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr072.CR_RivCreC1 = OkCampoLong(drX802, dtX802.X802_CR_RivCreC1Column);
                // CR_ValoreC2 is overwritten only while bridator flag is 0. A non-zero flag keeps the
                // value already in the row. The write happens with tracking suspended.
                if (dr072.CR_ValoreC2_Flag == 0) dr072.CR_ValoreC2 = OkCampoLong(drX802, dtX802.X802_CR_ValoreC2Column);
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                // Balance-sheet and fiscal loss values, copied with the handler active.
                dr072.PerditaCrediti_Bil = OkCampoLong(drX802, dtX802.X802_PerditaCrediti_BilColumn);
                dr072.UtilFondo_Bil = OkCampoLong(drX802, dtX802.X802_UtilFondo_BilColumn);
                dr072.PerdNoRil_Bil = OkCampoLong(drX802, dtX802.X802_PerdNoRil_BilColumn);
                dr072.PerditaCrediti_Fis = OkCampoLong(drX802, dtX802.X802_PerditaCrediti_FisColumn);
                dr072.PerdNoRil_Fis = OkCampoLong(drX802, dtX802.X802_PerdNoRil_FisColumn);
            }
            // The suspension set here covers every remaining field write through F121_Tras and is
            // lifted just before the dataset updates. Any write added after F121_Tras would run
            // with the handler active.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dr072.Util95c6 = OkCampoLong(drX802, dtX802.X802_Util95c6Column);
            dr072.RisSinistriAltro = OkCampoLong(drX802, dtX802.X802_RisSinistriAltroColumn);
            dr072.RisSinistriC3 = OkCampoLong(drX802, dtX802.X802_RisSinistriC3Column);
            dr072.AltreSpeseDim = OkCampoLong(drX802, dtX802.X802_AltreSpeseDimColumn);
            dr072.PlusvPartEs_BlackLis = OkCampoLong(drX802, dtX802.X802_PlusvPartEs_BlackLisColumn);
            dr072.ReddEsenteAltro = OkCampoLong(drX802, dtX802.X802_ReddEsenteAltroColumn);
            dr072.RimanOp_SP_ENC = OkCampoLong(drX802, dtX802.X802_RimanOp_SP_ENCColumn);
            dr072.RimanenzaSC_SP = OkCampoLong(drX802, dtX802.X802_RimanenzaSC_SPColumn);
            dr072.CompNegSC_SP = OkCampoLong(drX802, dtX802.X802_CompNegSC_SPColumn);
            dr072.BILANCI_Ric85 = OkCampoLong(drX802, dtX802.X802_BILANCI_Ric85Column);
            // These VarDimVal fields are written suspended, while VarDimVal04 to VarDimVal94
            // earlier were written with the handler active.
            dr072.VarDimVal01 = OkCampoLong(drX802, dtX802.X802_VarDimVal01Column);
            dr072.VarDimVal02 = OkCampoLong(drX802, dtX802.X802_VarDimVal02Column);
            dr072.VarDimVal05 = OkCampoLong(drX802, dtX802.X802_VarDimVal05Column);
            dr072.VarDimVal11 = OkCampoLong(drX802, dtX802.X802_VarDimVal11Column);
            dr072.VarDimVal14 = OkCampoLong(drX802, dtX802.X802_VarDimVal14Column);
            dr072.VarDimVal15 = OkCampoLong(drX802, dtX802.X802_VarDimVal15Column);
            dr072.VarDimVal16 = OkCampoLong(drX802, dtX802.X802_VarDimVal16Column);
            dr072.VarDimVal17 = OkCampoLong(drX802, dtX802.X802_VarDimVal17Column);
            dr072.VarDimVal18 = OkCampoLong(drX802, dtX802.X802_VarDimVal18Column);
            dr072.VarDimVal19 = OkCampoLong(drX802, dtX802.X802_VarDimVal19Column);
            dr072.VarDimVal20 = OkCampoLong(drX802, dtX802.X802_VarDimVal20Column);
            dr072.VarDimVal21 = OkCampoLong(drX802, dtX802.X802_VarDimVal21Column);
            dr072.VarDimVal22 = OkCampoLong(drX802, dtX802.X802_VarDimVal22Column);
            dr072.VarDimVal25 = OkCampoLong(drX802, dtX802.X802_VarDimVal25Column);
            dr072.VarDimVal26 = OkCampoLong(drX802, dtX802.X802_VarDimVal26Column);
            dr072.VarDimVal30 = OkCampoLong(drX802, dtX802.X802_VarDimVal30Column);
            dr072.VarDimVal31 = OkCampoLong(drX802, dtX802.X802_VarDimVal31Column);
            dr072.VarDimVal32 = OkCampoLong(drX802, dtX802.X802_VarDimVal32Column);
            dr072.VarDimVal34 = OkCampoLong(drX802, dtX802.X802_VarDimVal34Column);
            dr072.VarDimVal40 = OkCampoLong(drX802, dtX802.X802_VarDimVal40Column);
            dr072.VarDimVal46 = OkCampoLong(drX802, dtX802.X802_VarDimVal46Column);
            dr072.VarDimVal47 = OkCampoLong(drX802, dtX802.X802_VarDimVal47Column);
            dr072.VarDimVal48 = OkCampoLong(drX802, dtX802.X802_VarDimVal48Column);
            dr072.VarDimVal49 = OkCampoLong(drX802, dtX802.X802_VarDimVal49Column);
            dr072.ReddPartAltro = OkCampoLong(drX802, dtX802.X802_ReddPartAltroColumn);
            dr072.PerdPart_TOT = OkCampoLong(drX802, dtX802.X802_PerdPart_TOTColumn);
            dr072.PerdPart_c1 = OkCampoLong(drX802, dtX802.X802_PerdPart_c1Column);
            dr072.RedPartAltroMin = OkCampoLong(drX802, dtX802.X802_RedPartAltroMinColumn);
            dr072.ReddTrust_c1 = OkCampoLong(drX802, dtX802.X802_ReddTrust_c1Column);
            dr072.Perd_PNIres = OkCampoLong(drX802, dtX802.X802_Perd_PNIresColumn);
            dr072.AV_CreFondC1 = OkCampoLong(drX802, dtX802.X802_AV_CreFondC1Column);
            dr072.AV_CreEsteroC1 = OkCampoLong(drX802, dtX802.X802_AV_CreEsteroC1Column);
            dr072.AV_CreAltriC1 = OkCampoLong(drX802, dtX802.X802_AV_CreAltriC1Column);
            dr072.AV_RitC1 = OkCampoLong(drX802, dtX802.X802_AV_RitC1Column);
            dr072.AV_EccTrasC1 = OkCampoLong(drX802, dtX802.X802_AV_EccTrasC1Column);
            dr072.AV_AccTrasC1 = OkCampoLong(drX802, dtX802.X802_AV_AccTrasC1Column);
            dr072.AV_ImpEstereC1 = OkCampoLong(drX802, dtX802.X802_AV_ImpEstereC1Column);
            dr072.AV_ImpSostC1 = OkCampoLong(drX802, dtX802.X802_AV_ImpSostC1Column);
            dr072.ProventiC1 = OkCampoLong(drX802, dtX802.X802_ProventiC1Column);
            dr072.PlusvNoIrap = OkCampoLong(drX802, dtX802.X802_PlusvNoIrapColumn);
            dr072.PlusvPatr = OkCampoLong(drX802, dtX802.X802_PlusvPatrColumn);
            dr072.F96 = OkCampoLong(drX802, dtX802.X802_F96Column);
            dr072.F97 = OkCampoLong(drX802, dtX802.X802_F97Column);
            dr072.F98_c1 = OkCampoLong(drX802, dtX802.X802_F98_c1Column);
            dr072.F98_c2 = OkCampoLong(drX802, dtX802.X802_F98_c2Column);
            dr072.F98_c3 = OkCampoLong(drX802, dtX802.X802_F98_c3Column);
            // F99 codes are stored as returned, without padding, unlike the F100 and F103 codes.
            dr072.F99CodA = OkCampoString(drX802, dtX802.X802_F99CodAColumn);
            dr072.F99CodB = OkCampoString(drX802, dtX802.X802_F99CodBColumn);
            dr072.F99CodC = OkCampoString(drX802, dtX802.X802_F99CodCColumn);
            dr072.F99CodD = OkCampoString(drX802, dtX802.X802_F99CodDColumn);
            dr072.F99ImpA = OkCampoLong(drX802, dtX802.X802_F99ImpAColumn);
            dr072.F99ImpB = OkCampoLong(drX802, dtX802.X802_F99ImpBColumn);
            dr072.F99ImpC = OkCampoLong(drX802, dtX802.X802_F99ImpCColumn);
            dr072.F99ImpD = OkCampoLong(drX802, dtX802.X802_F99ImpDColumn);
            // PadLeft(2, '0') left-pads to two characters: "7" becomes "07", an empty string
            // becomes "00", and a code of two or more characters is unchanged.
            dr072.F100CodA = OkCampoString(drX802, dtX802.X802_F100CodAColumn).PadLeft(2, '0');
            dr072.F100CodB = OkCampoString(drX802, dtX802.X802_F100CodBColumn).PadLeft(2, '0');
            dr072.F100CodC = OkCampoString(drX802, dtX802.X802_F100CodCColumn).PadLeft(2, '0');
            dr072.F100CodD = OkCampoString(drX802, dtX802.X802_F100CodDColumn).PadLeft(2, '0');
            dr072.F100ImpA = OkCampoLong(drX802, dtX802.X802_F100ImpAColumn);
            dr072.F100ImpB = OkCampoLong(drX802, dtX802.X802_F100ImpBColumn);
            dr072.F100ImpC = OkCampoLong(drX802, dtX802.X802_F100ImpCColumn);
            dr072.F100ImpD = OkCampoLong(drX802, dtX802.X802_F100ImpDColumn);
            // F102 codes, like F99 codes, are not padded.
            dr072.F102CodA = OkCampoString(drX802, dtX802.X802_F102CodAColumn);
            dr072.F102CodB = OkCampoString(drX802, dtX802.X802_F102CodBColumn);
            dr072.F102CodC = OkCampoString(drX802, dtX802.X802_F102CodCColumn);
            dr072.F102CodD = OkCampoString(drX802, dtX802.X802_F102CodDColumn);
            dr072.F102ImpA = OkCampoLong(drX802, dtX802.X802_F102ImpAColumn);
            dr072.F102ImpB = OkCampoLong(drX802, dtX802.X802_F102ImpBColumn);
            dr072.F102ImpC = OkCampoLong(drX802, dtX802.X802_F102ImpCColumn);
            dr072.F102ImpD = OkCampoLong(drX802, dtX802.X802_F102ImpDColumn);
            // Same two-character zero padding as the F100 codes, for example "3" becomes "03".
            dr072.F103CodA = OkCampoString(drX802, dtX802.X802_F103CodAColumn).PadLeft(2, '0');
            dr072.F103CodB = OkCampoString(drX802, dtX802.X802_F103CodBColumn).PadLeft(2, '0');
            dr072.F103CodC = OkCampoString(drX802, dtX802.X802_F103CodCColumn).PadLeft(2, '0');
            dr072.F103CodD = OkCampoString(drX802, dtX802.X802_F103CodDColumn).PadLeft(2, '0');
            dr072.F103ImpA = OkCampoLong(drX802, dtX802.X802_F103ImpAColumn);
            dr072.F103ImpB = OkCampoLong(drX802, dtX802.X802_F103ImpBColumn);
            dr072.F103ImpC = OkCampoLong(drX802, dtX802.X802_F103ImpCColumn);
            dr072.F103ImpD = OkCampoLong(drX802, dtX802.X802_F103ImpDColumn);
            // F121_Tras is the last field written under suspension.
            dr072.F121_Tras = OkCampoLong(drX802, dtX802.X802_F121_TrasColumn);
            // 17/09/2020
            // ATTENZIONE: da questa riga in poi non si possono più aggiungere istruzioni!!!!!!!!
            // Bisogna mettere il codice nella sezione I dei righi RQ o nella sezione H del rigo RU
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            #endregion nuovi dati presi da 771
            #endregion aree variabili
            // SocEnte 0 takes the first branch; every other value, including 1, takes the second.
            // Only the first attaches dr039, and it marks S_RichF instead of E_RichF.
            if (_drAnagragrafica760.SocEnte == 0)
            {
                #region registri ires/irap
                // Both conditions must hold. AreaUpd is read only after every field has been
                // copied, and _bolWriteQua must be set; otherwise no row is attached to a dataset
                // here.
                if (dr072.AreaUpd
                && _bolWriteQua)
                {
                    #region aggiorna il dataset della dichiarazioen SC
                    // A Detached row is added to its table here and so becomes Added. A row
                    // already in its table stays in place and carries its edits as changes.
                    if (dr072.RowState == DataRowState.Detached) ds072._760_072.Add_760_072Row(dr072);
                    // dr039 is only attached here and is not otherwise changed by this method;
                    // ds039 and dr039 are used nowhere else in it.
                    if (dr039.RowState == DataRowState.Detached) ds039._760_039.Add_760_039Row(dr039);
                    // Provenienza is set after the row has been attached, and only on this write
                    // path.
                    dr072.Provenienza = 2; // Trasferimento
                    // Called once the row is in ds072, with the row's ForzaQuadro value and the
                    // whole dataset.
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr072.ForzaQuadro, ds072);
                    #endregion aggiorna il dataset della dichiarazioen SC
                    #region aggiorna il dataset comune a tutte le dichiarazioni
                    // S_RichF, CompRedditi and Ricalcola760 on the shared filled-sections row all
                    // receive "X".
                    _drQuadriCompilati760.S_RichF = "X";
                    _drQuadriCompilati760.CompRedditi = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    // _shrmTipoDich is copied from _shrTipoDichiarazione before the two calls
                    // below. Those calls run in this order, after the row data is final.
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                    _AggDatiUltVarQuaRERFRG();
                    #endregion aggiorna il dataset comune a tutte le dichiarazioni
                }
                #endregion registri ires/irap
            }
            else
            {
                #region registri enc
                // Same test as in the SocEnte 0 branch, but only dr072 is attached here.
                if (dr072.AreaUpd
                && _bolWriteQua)
                {
                    #region aggiorna il dataset della dichiarazioen SC
                    // dr039 is not attached in this branch, even when it is Detached.
                    if (dr072.RowState == DataRowState.Detached) ds072._760_072.Add_760_072Row(dr072);
                    dr072.Provenienza = 2; // Trasferimento
                    _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr072.ForzaQuadro, ds072);
                    #endregion aggiorna il dataset della dichiarazioen SC
                    #region aggiorna il dataset comune a tutte le dichiarazioni
                    // E_RichF takes the place of S_RichF. CompRedditi, Ricalcola760, the
                    // _shrmTipoDich copy and the two calls match the other branch.
                    _drQuadriCompilati760.E_RichF = "X";
                    _drQuadriCompilati760.CompRedditi = "X";
                    _drQuadriCompilati760.Ricalcola760 = "X";
                    _shrmTipoDich = _shrTipoDichiarazione;
                    _WriteChkListContab();
                    _AggDatiUltVarQuaRERFRG();
                    #endregion aggiorna il dataset comune a tutte le dichiarazioni
                }
                #endregion registri enc
            }
            #region ripulisci dataset
            // When writing is not allowed, a row that was already in a table and got edited
            // (Modified) has its edits reverted by RejectChanges, which also returns it to
            // Unchanged. A Detached row is not affected and keeps the copied values.
            if (!_bolWriteQua
            && dr072.RowState == DataRowState.Modified)
                dr072.RejectChanges();
            #endregion ripulisci dataset
            #region ripristina evento - 18/07/2016
            // The shadow is restored only when _bolWriteQua is false, and only after the reject
            // step. On the write path it is closed without restoring.
            if (!_bolWriteQua) _objTrasferimentiEventHandler.ColorId.RestoreShadow();
            // CloseShadow and RemoveEventHandler run on every path that reaches the end. They end
            // the shadow and undo the attachment made at the start of the method.
            _objTrasferimentiEventHandler.ColorId.CloseShadow();            
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr072);
            #endregion ripristina evento
        }
        #endregion private void _WriteRF(...)
        #endregion ========== Metodi privati della classe ==========
    }
}
