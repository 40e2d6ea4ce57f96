using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using RALNELIA.obbedor.Base.Serv_PerSysTracont;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_Utility;
using Bridator.obbedor.Base.Serv_Persistenza;
using System.Data;
using System.Windows.Forms;

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {
        /// <summary>
        /// Copies accounting and VAT figures from the imported row into section 280, a child of
        /// section 072. The parent row dr072 is supplied by the caller and is added to bridator table
        /// only if this section ends up filled.
        /// </summary>
        private void _AltriDatiContabiliStudi(ds750_072 ds072, ds750_072._750_072Row dr072, dsTmpTraSP.X802RFRow drX802, dsTmpTraSP.X802RFDataTable dtX802)
        {
            Conditions conditions = new Conditions();
            string colsFilter;

            ds750_280 ds = new ds750_280();
            _PrepareConditionSon(ds._750_280.TableName, out conditions, out colsFilter);

            // An empty or null result means section 280 does not exist yet, so a new detached row
            // is built. It enters the table only if AreaUpd is true after the copy.
            ds = (ds750_280)_objDsContanier.Load(ds, ds._750_280.TableName, conditions, colsFilter, out DataRow[] drs, false);
            ds750_280._750_280Row dr;

            if (drs == null || drs.Length == 0)
            {
                dr = ds._750_280.New_750_280Row();

                dr.ChiavePadreDic = _drAnagragrafica750.KeyDic;
                dr.ChiavePadreCustom = "072";
                dr.ChiaveCustom = "280";
                dr.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                // int.Parse throws if KeyDic is not a whole number, so the declaration key must be
                // numeric before a row can be created.
                dr.Sys_NumDic = int.Parse(dr.ChiavePadreDic);
                // A new row starts with AreaUpd false. It is read back after all assignments to
                // decide whether anything was transferred; if it is still false, the new row is
                // discarded.
                dr.AreaUpd = false;
            }
            else
                dr = (ds750_280._750_280Row)drs[0];


            // The handler is attached before any field is written, so every assignment below goes
            // through it. It is removed only at the end of the method.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr);


            // The shadow opened here is closed at the end of the method whatever the outcome. The
            // open and close calls must stay paired around the assignments.
            _objTrasferimentiEventHandler.ColorId.CreateShadow();


            dr.FlagCassa = Tracont.OkBarr(drX802.X802_FlagCassa);

            dr.CompPosZ901 = Calcoli.ValLong(drX802.X802_CompPosZ901.ToString());
            dr.CompPosZ902 = Calcoli.ValLong(drX802.X802_CompPosZ902.ToString());
            dr.CompPosZ903 = Calcoli.ValLong(drX802.X802_CompPosZ903.ToString());
            dr.CompPosZ904 = Calcoli.ValLong(drX802.X802_CompPosZ904.ToString());
            dr.Ricavi = OkCampoLong(drX802, dtX802.X802_RicaviColumn);
            dr.RicaviLettF = OkCampoLong(drX802, dtX802.X802_RicaviLettFColumn);
            dr.AltriProvRic = OkCampoLong(drX802, dtX802.X802_AltriProvRicColumn);
            dr.IncrLavInt = OkCampoLong(drX802, dtX802.X802_IncrLavIntColumn);
            dr.AltriCompPosImp = OkCampoLong(drX802, dtX802.X802_AltriCompPosImpColumn);
            dr.RicAggioFisso = OkCampoLong(drX802, dtX802.X802_RicAggioFissoColumn);
            dr.EsIniAggFisso = OkCampoLong(drX802, dtX802.X802_EsIniAggFissoColumn);
            dr.RimFinAggFisso = OkCampoLong(drX802, dtX802.X802_RimFinAggFissoColumn);
            dr.CostiAggFisso = OkCampoLong(drX802, dtX802.X802_CostiAggFissoColumn);
            dr.BeniDistrAggio = OkCampoLong(drX802, dtX802.X802_BeniDistrAggioColumn);
            dr.EsIniMerci_Tot = OkCampoLong(drX802, dtX802.X802_EsIniMerci_TotColumn);
            dr.RimFinMerci_Tot = OkCampoLong(drX802, dtX802.X802_RimFinMerci_TotColumn);
            dr.CostiMatPrime = OkCampoLong(drX802, dtX802.X802_CostiMatPrimeColumn);
            dr.CostiProdServ = OkCampoLong(drX802, dtX802.X802_CostiProdServColumn);
            dr.ContrAmmSoci = OkCampoLong(drX802, dtX802.X802_ContrAmmSociColumn);
            dr.AltriCostiServ = OkCampoLong(drX802, dtX802.X802_AltriCostiServColumn);
            dr.LeasingBeniMob = OkCampoLong(drX802, dtX802.X802_LeasingBeniMobColumn);
            dr.GodBMobNoFin = OkCampoLong(drX802, dtX802.X802_GodBMobNoFinColumn);
            dr.CanoniB_Strum = OkCampoLong(drX802, dtX802.X802_CanoniB_StrumColumn);
            dr.AltriCostiGodBeni = OkCampoLong(drX802, dtX802.X802_AltriCostiGodBeniColumn);
            dr.AltreSpProfEst = OkCampoLong(drX802, dtX802.X802_AltreSpProfEstColumn);
            dr.AltreSpCoCoCo = OkCampoLong(drX802, dtX802.X802_AltreSpCoCoCoColumn);
            dr.AltreSpLavDip = OkCampoLong(drX802, dtX802.X802_AltreSpLavDipColumn);
            dr.AmmBeniStrum = OkCampoLong(drX802, dtX802.X802_AmmBeniStrumColumn);
            dr.SpBeni516Euro = OkCampoLong(drX802, dtX802.X802_SpBeni516EuroColumn);
            dr.AltreQuoteAmm = OkCampoLong(drX802, dtX802.X802_AltreQuoteAmmColumn);
            dr.Accantonamenti = OkCampoLong(drX802, dtX802.X802_AccantonamentiColumn);
            dr.AssSoloLavoro = OkCampoLong(drX802, dtX802.X802_AssSoloLavoroColumn);
            dr.Trasferimenti = OkCampoLong(drX802, dtX802.X802_TrasferimentiColumn);
            dr.MinusvalenzeF23 = OkCampoLong(drX802, dtX802.X802_MinusvalenzeF23Column);
            dr.AccTFRFondi = OkCampoLong(drX802, dtX802.X802_AccTFRFondiColumn);
            dr.ImpIndirEsCorr = OkCampoLong(drX802, dtX802.X802_ImpIndirEsCorrColumn);
            dr.ErogLibDaContab = OkCampoLong(drX802, dtX802.X802_ErogLibDaContabColumn);
            dr.CostiEsCorr = OkCampoLong(drX802, dtX802.X802_CostiEsCorrColumn);
            dr.AltriCompNeg = OkCampoLong(drX802, dtX802.X802_AltriCompNegColumn);
            dr.Ind_RicAltro = OkCampoLong(drX802, dtX802.X802_Ind_RicAltroColumn);
            dr.Ind_RicRemTit = OkCampoLong(drX802, dtX802.X802_Ind_RicRemTitColumn);
            dr.AltroGestFin = OkCampoLong(drX802, dtX802.X802_AltroGestFinColumn);
            dr.AltriIntOneriFin = OkCampoLong(drX802, dtX802.X802_AltriIntOneriFinColumn);
            dr.BeniLocFin = OkCampoLong(drX802, dtX802.X802_BeniLocFinColumn);
            dr.AltriBeniStrum = OkCampoLong(drX802, dtX802.X802_AltriBeniStrumColumn);
            dr.EsIniOpere = OkCampoLong(drX802, dtX802.X802_EsIniOpereColumn);
            dr.RimFinOpere = OkCampoLong(drX802, dtX802.X802_RimFinOpereColumn);
            dr.EsenteIva = OkCampoString(drX802, dtX802.X802_EsenteIvaColumn);
            // When ChkLst_TraIvaYes is "X", the volume and VAT fields are left as they are and not
            // overwritten from the import.
            if (_drQuadriCompilati750.ChkLst_TraIvaYes != "X")
            {
                dr.VolAff = OkCampoLong(drX802, dtX802.X802_VolAffColumn);
                dr.AltreOp = OkCampoLong(drX802, dtX802.X802_AltreOpColumn);
                dr.Iva = OkCampoLong(drX802, dtX802.X802_IvaColumn);
                dr.AltraIva = OkCampoLong(drX802, dtX802.X802_AltraIvaColumn);
            }

            dr.SplitPayment = OkCampoLong(drX802, dtX802.X802_SplitPaymentColumn);

            dr.IvaDiCuiAnniPrec = OkCampoLong(drX802, dtX802.X802_IvaDiCuiAnniPrecColumn);
            dr.IvaDiCuiAnnoCorr = OkCampoLong(drX802, dtX802.X802_IvaDiCuiAnnoCorrColumn);
            dr.IvaIntrattenimento = OkCampoLong(drX802, dtX802.X802_IvaIntrattenimentoColumn);

            dr.F32_StudiB = OkCampoLong(drX802, dtX802.X802_F32_StudiBColumn);
            dr.F35_StudiC = OkCampoLong(drX802, dtX802.X802_F35_StudiCColumn);

            // This is reached only if the assignments above set AreaUpd. Without it the section is
            // neither added nor flagged, and no recalculation is requested.
            if (dr.AreaUpd)
            {
                // A loaded row is already attached; only a newly built row needs adding. Adding an
                // attached row again would throw.
                if (dr.RowState == DataRowState.Detached)
                    ds._750_280.Add_750_280Row(dr);
                // The parent 072 row is added together with the child, so a filled 280 row never
                // exists without bridator parent section. It is marked AreaUpd before adding so it is
                // saved as well.
                if (dr072.RowState == DataRowState.Detached)
                {

                    dr072.AreaUpd = true;
                    ds072._750_072.Add_750_072Row(dr072);
                }

                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr.ForzaDati, ds);

                // These flags mark the sections as filled and request a recalculation of the
                // return. _shrmTipoDich is aligned before the checklist is written.
                _drQuadriCompilati750.RichF = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
                _AggDatiUltVarQuaRERFRG();
            }

            _objTrasferimentiEventHandler.ColorId.CloseShadow();


            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr);
        }

        /// <summary>
        /// Copies previous-years operating data from the imported RN row into section 027.
        /// </summary>
        private void _SezOper(DataRow dr)
        {

            Conditions conditions;
            string colsFilter;
            dsTmpTraSP.X813RNRow drX813 = (dsTmpTraSP.X813RNRow)dr;
            dsTmpTraSP.X813RNDataTable dtX813 = _dsTmpTraSP.X813RN;

            ds750_027 ds = new ds750_027();
            _PrepareCondition(ds._750_027.TableName, out conditions, out colsFilter);
            // An empty or null result means section 027 does not exist yet, so a detached row with
            // AreaUpd false is built. It is added only if the copy sets AreaUpd.
            ds = (ds750_027)_objDsContanier.Load(ds, ds._750_027.TableName, conditions, colsFilter, out DataRow[] drs, true);
            ds750_027._750_027Row dr027;

            if (drs == null || drs.Length == 0)
            {
                dr027 = ds._750_027.New_750_027Row();

                dr027.ChiavePadre = _drAnagragrafica750.KeyDic;
                dr027.ChiaveCustom = "027";
                dr027.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr027.Sys_NumDic = int.Parse(dr027.ChiavePadre);
                dr027.AreaUpd = false;
            }
            else
                dr027 = (ds750_027._750_027Row)drs[0];

            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr027);


            bool esegui = false;

            // The transfer type decides which years are copied. Type 0 copies none of the yearly
            // blocks. Type 1 copies only the most recent year. Type 2 also copies the two earlier
            // years, but only when no conversion is running or the conversion comes from the
            // telematic file.
            switch (Calcoli.ValShort(drX813.X813_A_TipoTras))
            {
                case 0:         //non conosciuto
                    break;
                case 1:         //Quadro RE o RS file telematico
                    esegui = true;
                    break;
                case 2:         //Source40
                    if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
                    {
                        dr027.AnnoPrec3_GG = Calcoli.ValShort(drX813.X813_A2021_GG);
                        dr027.AnnoPrec3_Beni = Calcoli.ValLong(drX813.X813_A2021_Beni.ToString());
                        dr027.AnnoPrec3_Imm = Calcoli.ValLong(drX813.X813_A2021_Imm.ToString());
                        dr027.AnnoPrec3_ImmA10 = Calcoli.ValLong(drX813.X813_A2021_ImmA10.ToString());
                        dr027.AnnoPrec3_ImmAb = Calcoli.ValLong(drX813.X813_A2021_ImmAb.ToString());
                        dr027.AnnoPrec3_Altre = Calcoli.ValLong(drX813.X813_A2021_Altre.ToString());
                        dr027.AnnoPrec3_Comuni = Calcoli.ValLong(drX813.X813_A2021_Comuni.ToString());
                        dr027.AnnoPrec3_Ricavi = Calcoli.ValLong(drX813.X813_A2021_Ricavi.ToString());
                        dr027.AnnoPrec3_IncRim = Calcoli.ValLong(drX813.X813_A2021_IncRim.ToString());
                        dr027.AnnoPrec3_Prov = Calcoli.ValLong(drX813.X813_A2021_Prov.ToString());
                        dr027.AnnoPrec2_GG = Calcoli.ValShort(drX813.X813_A2022_GG);
                        dr027.AnnoPrec2_Beni = Calcoli.ValLong(drX813.X813_A2022_Beni.ToString());
                        dr027.AnnoPrec2_Imm = Calcoli.ValLong(drX813.X813_A2022_Imm.ToString());
                        dr027.AnnoPrec2_ImmA10 = Calcoli.ValLong(drX813.X813_A2022_ImmA10.ToString());
                        dr027.AnnoPrec2_ImmAb = Calcoli.ValLong(drX813.X813_A2022_ImmAb.ToString());
                        dr027.AnnoPrec2_Altre = Calcoli.ValLong(drX813.X813_A2022_Altre.ToString());
                        dr027.AnnoPrec2_Comuni = Calcoli.ValLong(drX813.X813_A2022_Comuni.ToString());
                        dr027.AnnoPrec2_Ricavi = Calcoli.ValLong(drX813.X813_A2022_Ricavi.ToString());
                        dr027.AnnoPrec2_IncRim = Calcoli.ValLong(drX813.X813_A2022_IncRim.ToString());
                        dr027.AnnoPrec2_Prov = Calcoli.ValLong(drX813.X813_A2022_Prov.ToString());
                    }
                    esegui = true;
                    break;
            }

            // Only the most recent year's block is shared by types 1 and 2. Any unknown type
            // leaves it untouched.
            if (esegui)
            {
                dr027.AnnoPrec_GG = Calcoli.ValShort(drX813.X813_A2023_GG);
                dr027.AnnoPrec_Beni = Calcoli.ValLong(drX813.X813_A2023_Beni.ToString());
                dr027.AnnoPrec_Imm = Calcoli.ValLong(drX813.X813_A2023_Imm.ToString());
                dr027.AnnoPrec_ImmA10 = Calcoli.ValLong(drX813.X813_A2023_ImmA10.ToString());
                dr027.AnnoPrec_ImmAb = Calcoli.ValLong(drX813.X813_A2023_ImmAb.ToString());
                dr027.AnnoPrec_Altre = Calcoli.ValLong(drX813.X813_A2023_Altre.ToString());
                dr027.AnnoPrec_Comuni = Calcoli.ValLong(drX813.X813_A2023_Comuni.ToString());
                dr027.AnnoPrec_Ricavi = Calcoli.ValLong(drX813.X813_A2023_Ricavi.ToString());
                dr027.AnnoPrec_IncRim = Calcoli.ValLong(drX813.X813_A2023_IncRim.ToString());
                dr027.AnnoPrec_Prov = Calcoli.ValLong(drX813.X813_A2023_Prov.ToString());

            }

            // S19_Man is copied for every transfer type, including 0, so it alone can mark the
            // section as changed.
            dr027.S19_Man = Calcoli.ValLong(drX813.X813_S19_Man.ToString());

            if (dr027.AreaUpd)
            {
                // The handler is suspended so that setting the origin is not tracked as a
                // transferred value. It must be re-enabled straight away, or later assignments
                // would go unrecorded.
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                dr027.S11_Provenienza = 2;
                _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

                if (dr027.RowState == DataRowState.Detached)
                    ds._750_027.Add_750_027Row(dr027);

                // Checks forcing of the section against ForzaQuadroSocNoOp after the row is in the
                // table.
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr027.ForzaQuadroSocNoOp, ds);

                _drQuadriCompilati750.RichN = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }

            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr027);
            // The checklist data is written whether or not the section was filled.
            _WriteDataChkListContab();

        }

        /// <summary>
        /// Copies current profits into section 327. It first loads or builds the related sections
        /// 027, 072 and 007, and stops if 072 is closed.
        /// </summary>
        private void _QuaRFAltS(DataRow dr)
        {
            Conditions conditions = new Conditions();
            string colsFilter;
            dsTmpTraSP.X813RNRow drX813 = (dsTmpTraSP.X813RNRow)dr;
            dsTmpTraSP.X813RNDataTable dtX813 = _dsTmpTraSP.X813RN;

            ds750_027 ds = new ds750_027();
            _PrepareCondition(ds._750_027.TableName, out conditions, out colsFilter);
            ds = (ds750_027)_objDsContanier.Load(ds, ds._750_027.TableName, conditions, colsFilter, out DataRow[] drs, true);
            ds750_027._750_027Row dr027;

            if (drs == null || drs.Length == 0)
            {
                dr027 = ds._750_027.New_750_027Row();

                dr027.ChiavePadre = _drAnagragrafica750.KeyDic;
                dr027.ChiaveCustom = "027";
                dr027.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr027.Sys_NumDic = int.Parse(dr027.ChiavePadre);
                dr027.AreaUpd = false;
            }
            else
                dr027 = (ds750_027._750_027Row)drs[0];

            ds750_072 ds072 = new ds750_072();
            _PrepareCondition(ds072._750_072.TableName, out conditions, out colsFilter);
            ds072 = (ds750_072)_objDsContanier.Load(ds072, ds072._750_072.TableName, conditions, colsFilter, out DataRow[] drs072, true);
            ds750_072._750_072Row dr072;
            if (drs072 == null || drs072.Length == 0)
            {
                dr072 = ds072._750_072.New_750_072Row();

                dr072.ChiavePadre = _drAnagragrafica750.KeyDic;
                dr072.ChiaveCustom = "072";
                dr072.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr072.Sys_NumDic = int.Parse(dr072.ChiavePadre);
                dr072.AreaUpd = false;
            }
            else
                dr072 = (ds750_072._750_072Row)drs072[0];

            // A closed 072 section is never written. The flag 13 records why the transfer stopped.
            // The return comes before any handler is attached, so there is nothing to detach.
            if (dr072.QuadroChiuso == "X")
            {
                _intFlagQuadroChiuso = 13;
                return;
            }

            ds750_007 ds007 = null;
            ds007 = new ds750_007();
            ds750_007._750_007Row dr007 = null;
            ds007 = new ds750_007();
            _PrepareCondition(ds007._750_007.TableName, out conditions, out colsFilter);
            ds007 = (ds750_007)_objDsContanier.Load(ds007, ds007._750_007.TableName, conditions, colsFilter, out DataRow[] drs007, true);
            if (drs007 == null || drs007.Length == 0)
            {
                dr007 = ds007._750_007.New_750_007Row();

                dr007.ChiavePadre = _drAnagragrafica750.KeyDic;
                dr007.ChiaveCustom = "007";
                dr007.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr007.Sys_NumDic = int.Parse(dr007.ChiavePadre);
                dr007.AreaUpd = false;
            }
            else
                dr007 = (ds750_007._750_007Row)drs007[0];

            if (dr072.QuadroChiuso == "X")
            {
                _intFlagQuadroChiuso = 13;
                return;
            }

            // Change tracking is attached to the parent 072 row, not to dr327. AreaUpd on dr327 is
            // tested below after the profit value is copied.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr072);

            ds750_327 ds327 = new ds750_327();
            _PrepareConditionSon(ds327._750_327.TableName, out conditions, out colsFilter);

            // Section 327 is loaded as a child, with ChiavePadreCustom "027". A missing row is
            // built detached with AreaUpd false.
            ds327 = (ds750_327)_objDsContanier.Load(ds327, ds327._750_327.TableName, conditions, colsFilter, out DataRow[] drs327, false);
            ds750_327._750_327Row dr327;

            if (drs327 == null || drs327.Length == 0)
            {
                dr327 = ds327._750_327.New_750_327Row();

                dr327.ChiavePadreDic = _drAnagragrafica750.KeyDic;
                dr327.ChiavePadreCustom = "027";
                dr327.ChiaveCustom = "327";
                dr327.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr327.Sys_NumDic = int.Parse(dr327.ChiavePadreDic);
                dr327.AreaUpd = false;
            }
            else
                dr327 = (ds750_327._750_327Row)drs327[0];

            dr327.UtiliCorr = Calcoli.ValLong(drX813.X813_UtiliCorr.ToString());

            // The child row and any missing parents (072, marked with origin 2, and 007) are added
            // only when AreaUpd is set, so sections are never created empty.
            if (dr327.AreaUpd)
            {
                if (dr327.RowState == DataRowState.Detached)
                    ds327._750_327.Add_750_327Row(dr327);
                if (dr072.RowState == DataRowState.Detached)
                {
                    dr072.AreaUpd = true;
                    dr072.Provenienza = 2;
                    ds072._750_072.Add_750_072Row(dr072);
                }
                if (dr007.RowState == DataRowState.Detached)
                {
                    dr007.AreaUpd = true;
                    ds007._750_007.Add_750_007Row(dr007);
                }

                _drQuadriCompilati750.RichF = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
                _AggDatiUltVarQuaRERFRG();
            }
            // The checklist data is written even when nothing was transferred. The handler is
            // detached last, matching the attach above.
            _WriteDataChkListContab();
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr072);
        }
    }
}
