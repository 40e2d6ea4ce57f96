using System.Data;
using System.Linq;
using Accesso = Bridator.Framework.Base.Acda_Accesso;
using Amm = Bridator.Framework.Base.Pres_Utenti;
using Anag = Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750;
using DefBase = Bridator.Framework.Base.Serv_Utility.DefBase;
using Doap750 = Bridator.obbedor.Base.Serv_Persistenza.Doap750;
using ds750 = Bridator.obbedor.Base.Serv_Persistenza.ds750_007;
using Path = Bridator.Framework.Base.Acda_AccessoBase.Path;
using SysTra750 = RALNELIA.obbedor.Base.Serv_PerSysTracont.SysTra750;
using Tracont = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Tracont;
using TrasferimentiEventHandler = RALNELIA.Framework.CS.Base.Serv_Utility_v3.TrasferimentiEventHandler;
using Calcoli = RALNELIA.Framework.CS.Base.Serv_Utility_v3.Calcoli;
using dsTrc750 = RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP;

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {
        /// <summary>
        /// Copies one row of the transfer table (drX802) into the business-income row dr072. A row
        /// that is still Detached is being created by this transfer, so every guarded block below
        /// fills it in full. An existing row only gets the guarded groups whose transfer flag is
        /// set, which leaves values already on the return untouched.
        /// </summary>
        private void _WriteRF(
            RALNELIA.obbedor.Base.Serv_Persistenza.ds750_072 ds072,
            ds750 ds007,
            RALNELIA.obbedor.Base.Serv_Persistenza.ds750_072._750_072Row dr072,
            ds750._750_007Row dr007,
            dsTrc750.X802RFRow drX802,
            dsTrc750.X802RFDataTable dtX802,
            string strBil,
            string strProsp)
        {
            // Handler hooks go on before any write so that field changes on dr072 are tracked.
            // CloseShadow and RemoveEventHandler at the end must pair with these calls, so new
            // early returns have to undo them too.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr072);
            _objTrasferimentiEventHandler.ColorId.CreateShadow();
            // Each SuspendHandler = true / false pair keeps the assignments inside it out of the
            // handler's tracking. Putting the reset to false anywhere else would let later
            // assignments go untracked, or keep these ones tracked.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            if (
                dr072.RowState == DataRowState.Detached
                ||
                drX802.X802_TraStudi)
            {
                // The value is parsed from bridator string form through Calcoli.ValShort rather than
                // cast, so the result always fits the short column.
                dr072.CausaEsclStudi = Calcoli.ValShort(drX802.X802_CausaEsclStudi.ToString());
            }
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            // codif F1 da from
            if (
                dr072.RowState == DataRowState.Detached
                ||
                drX802.X802_RipCodif
                &&
                !string.IsNullOrEmpty(drX802.X802_F1Codif))
            {
                dr072.F1DesAt = drX802.X802_F1DesAt;
                dr072.F1Codif = drX802.X802_F1Codif;
            }

            if (dr072.RowState == DataRowState.Detached || drX802.X802_VarAttF)
            {
                // The activity address is left alone during a conversion, unless that conversion
                // comes from a telematic file.
                if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
                {
                    dr072.CodCom = drX802.X802_CodCom;
                    dr072.ComAt = drX802.X802_ComAt;
                    dr072.ProAt = drX802.X802_ProAt;
                    dr072.IndAt = drX802.X802_IndAt;
                    dr072.CapAt = drX802.X802_CapAt;
                }
                
            }
            if (dr072.RowState == DataRowState.Detached)
            {
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                // The opening values below are written on a new row only, so a later transfer
                // never overwrites them on an existing one.
                dr072.BarArt = Tracont.OkBarr(drX802.X802_BarArt);
                dr072.AV_CreFondC1 = OkCampoLong(drX802, dtX802.X802_AV_CreFondC1Column);
                dr072.AV_CreAltriC1 = OkCampoLong(drX802, dtX802.X802_AV_CreAltriC1Column);
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            }
            dr072.RitPrecC1 = drX802.X802_RitPrecC1;
            dr072.RitProvC1 = drX802.X802_RitProvC1;
            dr072.RitAttC1 = drX802.X802_RitAttC1;
            dr072.RitBonifici = drX802.X802_RitBonifici;
            // One signed result feeds two fields, and exactly one of them is non-zero. For
            // example, 1500 gives UtileEserc 1500 and PerditaEserc 0, while -1500 gives UtileEserc
            // 0 and PerditaEserc 1500. Zero goes to the else branch and leaves both fields at 0.
            if (drX802.X802_F4F5 > 0)
            {
                dr072.UtileEserc = Calcoli.ValLong(drX802.X802_F4F5.ToString());
                dr072.PerditaEserc = 0;
            }
            else
            {
                dr072.UtileEserc = 0;
                dr072.PerditaEserc = (long)Calcoli.ValLong(drX802.X802_F4F5.ToString()) * -1;
            }


            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dr072.RedDetAltro = OkCampoLong(drX802, dtX802.X802_RedDetAltroColumn);
            dr072.CorrIVA = OkCampoLong(drX802, dtX802.X802_CorrIVAColumn);
            dr072.RicAltro = OkCampoLong(drX802, dtX802.X802_RicAltroColumn);
            dr072.Rim92_92b_93_94 = OkCampoLong(drX802, dtX802.X802_Rim92_92b_93_94Column);
            dr072.MinusvNeg = OkCampoLong(drX802, dtX802.X802_MinusvNegColumn);
            dr072.AltreSpSost = OkCampoLong(drX802, dtX802.X802_AltreSpSostColumn);
            dr072.AltreSpese = OkCampoLong(drX802, dtX802.X802_AltreSpeseColumn);
            dr072.P_Rimanenza = OkCampoLong(drX802, dtX802.X802_P_RimanenzaColumn);
            dr072.P_Opere = OkCampoLong(drX802, dtX802.X802_P_OpereColumn);
            dr072.P_SedeMan = OkCampoLong(drX802, dtX802.X802_P_SedeManColumn);
            dr072.SpeTrasfContab = OkCampoLong(drX802, dtX802.X802_SpeTrasfContabColumn);

            dr072.VarAumVal10 = OkCampoLong(drX802, dtX802.X802_VarAumVal10Column);
            dr072.VarAumVal11 = OkCampoLong(drX802, dtX802.X802_VarAumVal11Column);
            dr072.VarAumVal24 = OkCampoLong(drX802, dtX802.X802_VarAumVal24Column);
            dr072.VarAumVal25 = OkCampoLong(drX802, dtX802.X802_VarAumVal25Column);
            dr072.VarAumVal29 = OkCampoLong(drX802, dtX802.X802_VarAumVal29Column);
            dr072.VarAumVal30 = OkCampoLong(drX802, dtX802.X802_VarAumVal30Column);
            dr072.VarAumVal31 = OkCampoLong(drX802, dtX802.X802_VarAumVal31Column);
            dr072.VarAumVal32 = OkCampoLong(drX802, dtX802.X802_VarAumVal32Column);
            dr072.VarAumVal33 = OkCampoLong(drX802, dtX802.X802_VarAumVal33Column);
            dr072.VarAumVal34 = OkCampoLong(drX802, dtX802.X802_VarAumVal34Column);
            dr072.VarAumVal35 = OkCampoLong(drX802, dtX802.X802_VarAumVal35Column);
            // VarAumVal39 is the only increase that is guarded. On an existing row it is
            // overwritten only when X802_TraVal39 is set.
            if (
                dr072.RowState == DataRowState.Detached
                ||
                drX802.X802_TraVal39)
            {
                dr072.VarAumVal39 = OkCampoLong(drX802, dtX802.X802_VarAumVal39Column);
            }
            dr072.VarAumVal42 = OkCampoLong(drX802, dtX802.X802_VarAumVal42Column);
            dr072.VarAumVal43 = OkCampoLong(drX802, dtX802.X802_VarAumVal43Column);
            dr072.VarAumVal44 = OkCampoLong(drX802, dtX802.X802_VarAumVal44Column);
            dr072.AltreSpeseDim = OkCampoLong(drX802, dtX802.X802_AltreSpeseDimColumn);
            dr072.Util95c6 = OkCampoLong(drX802, dtX802.X802_Util95c6Column);
            dr072.PlusvPartEs_BlackLis = OkCampoLong(drX802, dtX802.X802_PlusvPartEs_BlackLisColumn);
            dr072.RimanenzaSC_SP = OkCampoLong(drX802, dtX802.X802_RimanenzaSC_SPColumn);
            dr072.CompNegSC_SP = OkCampoLong(drX802, dtX802.X802_CompNegSC_SPColumn);
            dr072.RimanOp_SP_ENC = OkCampoLong(drX802, dtX802.X802_RimanOp_SP_ENCColumn);
            dr072.BILANCI_Ric85 = OkCampoLong(drX802, dtX802.X802_BILANCI_Ric85Column);
            dr072.VarDimVal03 = OkCampoLong(drX802, dtX802.X802_VarDimVal03Column);
            // FlagCod03 follows whether VarDimVal03 is non-zero, so it must be set after that
            // value is written. The same applies to FlagIrapVirtuale10 with VarDimVal12 and to
            // FlagIrapCod33 with VarDimVal33.
            if (dr072.VarDimVal03 != 0)
                dr072.FlagCod03 = 1;
            else
                dr072.FlagCod03 = 0;

            dr072.VarDimVal12 = OkCampoLong(drX802, dtX802.X802_VarDimVal12Column);
            if (dr072.VarDimVal12 != 0)
                dr072.FlagIrapVirtuale10 = 1;
            else
                dr072.FlagIrapVirtuale10 = 0;


            dr072.VarDimVal15 = OkCampoLong(drX802, dtX802.X802_VarDimVal15Column);
            dr072.VarDimVal16 = OkCampoLong(drX802, dtX802.X802_VarDimVal16Column);
            dr072.VarDimVal17 = OkCampoLong(drX802, dtX802.X802_VarDimVal17Column);
            dr072.VarDimVal24 = OkCampoLong(drX802, dtX802.X802_VarDimVal24Column);
            dr072.VarDimVal30 = OkCampoLong(drX802, dtX802.X802_VarDimVal30Column);
            dr072.VarDimVal31 = OkCampoLong(drX802, dtX802.X802_VarDimVal31Column);
            dr072.VarDimVal32 = OkCampoLong(drX802, dtX802.X802_VarDimVal32Column);
            dr072.VarDimVal33 = OkCampoLong(drX802, dtX802.X802_VarDimVal33Column);

            if (dr072.VarDimVal33 != 0)
                dr072.FlagIrapCod33 = 1;
            else
                dr072.FlagIrapCod33 = 0;


            dr072.VarDimVal34 = OkCampoLong(drX802, dtX802.X802_VarDimVal34Column);
            dr072.VarDimVal40 = OkCampoLong(drX802, dtX802.X802_VarDimVal40Column);
            dr072.VarDimVal42 = OkCampoLong(drX802, dtX802.X802_VarDimVal42Column);
            dr072.ReddPart_TOT = OkCampoLong(drX802, dtX802.X802_ReddPart_TOTColumn);
            dr072.PerdPart_TOT = OkCampoLong(drX802, dtX802.X802_PerdPart_TOTColumn);
            dr072.ProvEse_c1 = OkCampoLong(drX802, dtX802.X802_ProvEse_c1Column);
            // The fields from here to the next suspended block are written with the handler
            // active.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            dr072.SpeImmobili = OkCampoLong(drX802, dtX802.X802_SpeImmobiliColumn);
            dr072.AltriInt = OkCampoLong(drX802, dtX802.X802_AltriIntColumn);
            dr072.ImpIndedTOT = OkCampoLong(drX802, dtX802.X802_ImpIndedTOTColumn);
            dr072.OneriAltro = OkCampoLong(drX802, dtX802.X802_OneriAltroColumn);
            dr072.OneriInded = OkCampoLong(drX802, dtX802.X802_OneriIndedColumn);
            dr072.SpeseArt164 = OkCampoLong(drX802, dtX802.X802_SpeseArt164Column);

            dr072.AltreMinusv = OkCampoLong(drX802, dtX802.X802_AltreMinusvColumn);
            dr072.MinusvEsenti = OkCampoLong(drX802, dtX802.X802_MinusvEsentiColumn);

            dr072.AmmNoDedBeniMat = OkCampoLong(drX802, dtX802.X802_AmmNoDedBeniMatColumn);
            dr072.BeniInf516Euro = OkCampoLong(drX802, dtX802.X802_BeniInf516EuroColumn);
            dr072.AmmNoDedBeniNoMat = OkCampoLong(drX802, dtX802.X802_AmmNoDedBeniNoMatColumn);
            dr072.AmmNoDed104 = OkCampoLong(drX802, dtX802.X802_AmmNoDed104Column);

            dr072.AltriAmmoInded = OkCampoLong(drX802, dtX802.X802_AltriAmmoIndedColumn);
            dr072.CostiInd = OkCampoLong(drX802, dtX802.X802_CostiIndColumn);
            dr072.SpeRappInded = OkCampoLong(drX802, dtX802.X802_SpeRappIndedColumn);
            dr072.SpeRappDed100 = OkCampoLong(drX802, dtX802.X802_SpeRappDed100Column);
            dr072.SpeDedParziale = OkCampoLong(drX802, dtX802.X802_SpeDedParzialeColumn);
            // These two revenue fields use OkCampoDecimal and keep decimals. The other figures go
            // through OkCampoLong.
            dr072.RicVendPrest = OkCampoDecimal(drX802, dtX802.X802_RicVendPrestColumn);
            dr072.AltriRicProv = OkCampoDecimal(drX802, dtX802.X802_AltriRicProvColumn);


            dr072.SpeAlb = OkCampoLong(drX802, dtX802.X802_SpeAlbColumn);
            dr072.Art105_c1 = OkCampoLong(drX802, dtX802.X802_Art105_c1Column);
            dr072.AltriAccSval = OkCampoLong(drX802, dtX802.X802_AltriAccSvalColumn);
            dr072.SpEccQuotaDed = OkCampoLong(drX802, dtX802.X802_SpEccQuotaDedColumn);
            dr072.DiffCambiAum = OkCampoLong(drX802, dtX802.X802_DiffCambiAumColumn);
            dr072.VarDivAum = OkCampoLong(drX802, dtX802.X802_VarDivAumColumn);
            dr072.QuoLeaseBk_03 = OkCampoLong(drX802, dtX802.X802_QuoLeaseBk_03Column);
            dr072.QuoPlusvCess = OkCampoLong(drX802, dtX802.X802_QuoPlusvCessColumn);

            dr072.AltriEsPrec = OkCampoLong(drX802, dtX802.X802_AltriEsPrecColumn);
            dr072.VarAumVal01 = OkCampoLong(drX802, dtX802.X802_VarAumVal01Column);
            dr072.VarAumVal03 = OkCampoLong(drX802, dtX802.X802_VarAumVal03Column);
            dr072.VarAumVal04 = OkCampoLong(drX802, dtX802.X802_VarAumVal04Column);
            dr072.VarAumVal05 = OkCampoLong(drX802, dtX802.X802_VarAumVal05Column);
            dr072.VarAumVal06 = OkCampoLong(drX802, dtX802.X802_VarAumVal06Column);
            dr072.VarAumVal07 = OkCampoLong(drX802, dtX802.X802_VarAumVal07Column);
            dr072.VarAumVal08 = OkCampoLong(drX802, dtX802.X802_VarAumVal08Column);
            dr072.VarAumVal13 = OkCampoLong(drX802, dtX802.X802_VarAumVal13Column);
            dr072.VarAumVal14 = OkCampoLong(drX802, dtX802.X802_VarAumVal14Column);
            dr072.VarAumVal15 = OkCampoLong(drX802, dtX802.X802_VarAumVal15Column);
            dr072.VarAumVal16 = OkCampoLong(drX802, dtX802.X802_VarAumVal16Column);
            dr072.VarAumVal17 = OkCampoLong(drX802, dtX802.X802_VarAumVal17Column);
            dr072.VarAumVal18 = OkCampoLong(drX802, dtX802.X802_VarAumVal18Column);
            dr072.VarAumVal41 = OkCampoLong(drX802, dtX802.X802_VarAumVal41Column);
            dr072.VarAumVal51 = OkCampoLong(drX802, dtX802.X802_VarAumVal51Column);
            dr072.VarAumVal56 = OkCampoLong(drX802, dtX802.X802_VarAumVal56Column);
            dr072.VarAumVal57 = OkCampoLong(drX802, dtX802.X802_VarAumVal57Column);
            dr072.VarAumVal58 = OkCampoLong(drX802, dtX802.X802_VarAumVal58Column);
            dr072.VarAumVal59 = OkCampoLong(drX802, dtX802.X802_VarAumVal59Column);
            dr072.VarAumVal67 = OkCampoLong(drX802, dtX802.X802_VarAumVal67Column);
            dr072.VarAumVal69 = OkCampoLong(drX802, dtX802.X802_VarAumVal69Column);
            dr072.VarAumVal70 = OkCampoLong(drX802, dtX802.X802_VarAumVal70Column);
            dr072.VarAumVal71 = OkCampoLong(drX802, dtX802.X802_VarAumVal71Column);

            dr072.UtiPar = OkCampoLong(drX802, dtX802.X802_UtiParColumn);
            dr072.ProvImmNoStrum = OkCampoLong(drX802, dtX802.X802_ProvImmNoStrumColumn);
            dr072.ProvNoCompAltro = OkCampoLong(drX802, dtX802.X802_ProvNoCompAltroColumn);
            dr072.DiffCambiDim = OkCampoLong(drX802, dtX802.X802_DiffCambiDimColumn);
            dr072.RicAgriturismo_SP = OkCampoLong(drX802, dtX802.X802_RicAgriturismo_SPColumn);
            dr072.RicEnoturismo_SP = OkCampoLong(drX802, dtX802.X802_RicEnoturismo_SPColumn);
            dr072.PlusvPartEs_DivSucc = OkCampoLong(drX802, dtX802.X802_PlusvPartEs_DivSuccColumn);
            dr072.DivIncassati = OkCampoLong(drX802, dtX802.X802_DivIncassatiColumn);
            dr072.DivEsclusi_DivSucc = OkCampoLong(drX802, dtX802.X802_DivEsclusi_DivSuccColumn);
            dr072.DivInc_BlackList = OkCampoLong(drX802, dtX802.X802_DivInc_BlackListColumn);
            dr072.DivEscl_BlackList = OkCampoLong(drX802, dtX802.X802_DivEscl_BlackListColumn);
            dr072.C08C1093 = OkCampoLong(drX802, dtX802.X802_C08C1093Column);
            dr072.C08C1094 = OkCampoLong(drX802, dtX802.X802_C08C1094Column);
            dr072.BonusCapEsente = OkCampoLong(drX802, dtX802.X802_BonusCapEsenteColumn);
            dr072.PatentBox_c2 = OkCampoLong(drX802, dtX802.X802_PatentBox_c2Column);
            dr072.EsenteDoc = OkCampoLong(drX802, dtX802.X802_EsenteDocColumn);
            dr072.EsenteNaviInt = OkCampoLong(drX802, dtX802.X802_EsenteNaviIntColumn);
            dr072.EsenteNaviIntPlus = OkCampoLong(drX802, dtX802.X802_EsenteNaviIntPlusColumn);
            dr072.EsNaviPescaC5 = OkCampoLong(drX802, dtX802.X802_EsNaviPescaC5Column);
            // The target name is different from the source column: IMU_IMI_IMIS_Ded is filled from
            // X802_ImuVersata.
            dr072.IMU_IMI_IMIS_Ded = OkCampoLong(drX802, dtX802.X802_ImuVersataColumn);
            // The flag and the amount are written only when the source is non-zero. A zero source
            // leaves both the flag and the deduction already on the row as they are. The flag is
            // set with the handler suspended, while the amount is written with it active.
            if (drX802.X802_DedForfAut != 0)
            {
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr072.FlagDedArt66c5 = 1;
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr072.DedForfAut = OkCampoLong(drX802, dtX802.X802_DedForfAutColumn);
            }
            if (drX802.X802_DedAutoRegione != 0)
            {
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr072.FlagDedRegione = 1;
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                dr072.DedAutoRegione = OkCampoLong(drX802, dtX802.X802_DedAutoRegioneColumn);
            }

            dr072.VarDivSucc99 = OkCampoLong(drX802, dtX802.X802_VarDivSucc99Column);
            dr072.ImpIndirEsPrec = OkCampoLong(drX802, dtX802.X802_ImpIndirEsPrecColumn);
            dr072.CostiEsPrec = OkCampoLong(drX802, dtX802.X802_CostiEsPrecColumn);
            dr072.QuoLeaseBk_04 = OkCampoLong(drX802, dtX802.X802_QuoLeaseBk_04Column);

            dr072.VarDimVal01 = OkCampoLong(drX802, dtX802.X802_VarDimVal01Column);
            dr072.VarDimVal02 = OkCampoLong(drX802, dtX802.X802_VarDimVal02Column);
            dr072.VarDimVal04 = OkCampoLong(drX802, dtX802.X802_VarDimVal04Column);
            dr072.VarDimVal05 = OkCampoLong(drX802, dtX802.X802_VarDimVal05Column);
            dr072.VarDimVal14 = OkCampoLong(drX802, dtX802.X802_VarDimVal14Column);
            dr072.VarDimVal50 = OkCampoLong(drX802, dtX802.X802_VarDimVal50Column);
            dr072.VarDimVal51 = OkCampoLong(drX802, dtX802.X802_VarDimVal51Column);
            dr072.VarDimVal52 = OkCampoLong(drX802, dtX802.X802_VarDimVal52Column);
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
            dr072.VarDimVal75 = OkCampoLong(drX802, dtX802.X802_VarDimVal75Column);
            dr072.VarDimVal76 = OkCampoLong(drX802, dtX802.X802_VarDimVal76Column);
            dr072.VarDimVal79 = OkCampoLong(drX802, dtX802.X802_VarDimVal79Column);
            dr072.VarDimVal80 = OkCampoLong(drX802, dtX802.X802_VarDimVal80Column);
            dr072.VarDimVal81 = OkCampoLong(drX802, dtX802.X802_VarDimVal81Column);
            dr072.VarDimVal86 = OkCampoLong(drX802, dtX802.X802_VarDimVal86Column);
            dr072.VarDimVal89 = OkCampoLong(drX802, dtX802.X802_VarDimVal89Column);
            dr072.VarDimVal91 = OkCampoLong(drX802, dtX802.X802_VarDimVal91Column);
            dr072.VarDimVal92 = OkCampoLong(drX802, dtX802.X802_VarDimVal92Column);
            dr072.VarDimVal93 = OkCampoLong(drX802, dtX802.X802_VarDimVal93Column);
            dr072.VarDimVal94 = OkCampoLong(drX802, dtX802.X802_VarDimVal94Column);
            dr072.VarDimVal97 = OkCampoLong(drX802, dtX802.X802_VarDimVal97Column);

            // The credit and accrual block applies only when strProsp is "1". For any other value,
            // the CR_ and loss-on-credit fields are left untouched.
            if (strProsp == "1")
            {

                if (dr072.RowState == DataRowState.Detached || drX802.X802_RipSvalEsPrec)
                {
                    // The amortisation amounts are skipped during any conversion, with no
                    // telematic-file exception here. On an existing row they also need
                    // X802_RipSvalEsPrec.
                    if (!_bolFlagConversione)
                    {
                        dr072.CR_AmmCompC1 = OkCampoLong(drX802, dtX802.X802_CR_AmmCompC1Column);
                        dr072.CR_AmmCompC2 = OkCampoLong(drX802, dtX802.X802_CR_AmmCompC2Column);
                    }
                }
                dr072.CR_SvalC1 = OkCampoLong(drX802, dtX802.X802_CR_SvalC1Column);
                dr072.CR_RisFinC1 = OkCampoLong(drX802, dtX802.X802_CR_RisFinC1Column);
                dr072.CR_ValoreC1 = OkCampoLong(drX802, dtX802.X802_CR_ValoreC1Column);

                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr072.CR_RivCreC1 = OkCampoLong(drX802, dtX802.X802_CR_RivCreC1Column);
                dr072.CR_SvalC2 = OkCampoLong(drX802, dtX802.X802_CR_SvalC2Column);
                if (dr072.CR_SvalC2 != 0)
                    dr072.CR_SvalC2_flag = 1;
                else
                    dr072.CR_SvalC2_flag = 0;
                dr072.CR_RisFinC2 = OkCampoLong(drX802, dtX802.X802_CR_RisFinC2Column);
                if (dr072.CR_RisFinC2 != 0)
                    dr072.CR_RisFinC2_flag = 1;
                else
                    dr072.CR_RisFinC2_flag = 0;

                // CR_ValoreC2 is overwritten only when bridator flag is 0, so a value marked by that
                // flag survives the transfer.
                if (dr072.CR_ValoreC2_Flag == 0)
                    dr072.CR_ValoreC2 = OkCampoLong(drX802, dtX802.X802_CR_ValoreC2Column);

                // The prior-year new-cost amount is kept during conversion, but the current-year
                // amount is always written.
                if (!_bolFlagConversione)
                    dr072.SpNewCostEsPrec = OkCampoLong(drX802, dtX802.X802_SpNewCostEsPrecColumn);
                dr072.SpNewCostEsCorr = OkCampoLong(drX802, dtX802.X802_SpNewCostEsCorrColumn);
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;


                dr072.PerditaCrediti_Bil = OkCampoLong(drX802, dtX802.X802_PerditaCrediti_BilColumn);
                dr072.UtilFondo_Bil = OkCampoLong(drX802, dtX802.X802_UtilFondo_BilColumn);
                dr072.PerdNoRil_Bil = OkCampoLong(drX802, dtX802.X802_PerdNoRil_BilColumn);
                dr072.PerditaCrediti_Fis = OkCampoLong(drX802, dtX802.X802_PerditaCrediti_FisColumn);
                dr072.PerdNoRil_Fis = OkCampoLong(drX802, dtX802.X802_PerdNoRil_FisColumn);
            }
            dr072.TotOnPas = OkCampoLong(drX802, dtX802.X802_TotOnPasColumn);
            dr072.TotRicComp = OkCampoLong(drX802, dtX802.X802_TotRicCompColumn);
            dr072.TotRicNoTas = OkCampoLong(drX802, dtX802.X802_TotRicNoTasColumn);

            // Nothing is attached or marked when AreaUpd is false. All the values above then stay
            // on rows that may still be Detached, and the handler is detached from them right
            // after.
            if (dr072.AreaUpd)
            {
                // Rows are added to their tables only after they are fully filled, and only if
                // they are not already in one. Calling Add on a row already attached would throw.
                if (dr072.RowState == DataRowState.Detached)
                    ds072._750_072.Add_750_072Row(dr072);

                if (dr007.RowState == DataRowState.Detached)
                    ds007._750_007.Add_750_007Row(dr007);

                // The origin is stamped only on rows that are actually saved into the data set.
                dr072.Provenienza = (short)Bridator.obbedor.Base.Serv_Persistenza.PersisTracont.ProvenienzaDatiTracont.Trasf;
                // This receives ds072 after dr072 has been added, so it sees the new row.
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr072.ForzaQuadro, ds072);

                // These markers tell the rest of the program that the section is filled and that
                // the return needs recalculation.
                _drQuadriCompilati750.RichF = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";
               
               
                // The declaration type is copied before the two calls that follow.
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
                _AggDatiUltVarQuaRERFRG();
            }

            // Cleanup runs on both paths, whether AreaUpd is true or false. It does not run if an
            // exception is thrown above, because there is no try/finally.
            _objTrasferimentiEventHandler.ColorId.CloseShadow();
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr072);
        }
    }
}
