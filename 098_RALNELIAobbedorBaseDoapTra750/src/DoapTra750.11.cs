#region Using

using System.Data;
using RALNELIA.obbedor.Base.Serv_PerSysTracont;
using Bridator.obbedor.Base.Serv_Persistenza;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using Bridator.Framework.Base.Serv_DefBase;



#endregion

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {
        #region Private Methods

        /// <summary>
        /// Copies one transfer record into a return row for the balance sheet and income statement.
        /// strBil selects which balance-sheet column set is filled, and strProsp is not read here.
        /// The row is only added to the dataset, and the checklist only updated, when AreaUpd is
        /// set on dr007 by the time the copies are done.
        /// </summary>
        private void _WriteRS(Bridator.obbedor.Base.Serv_Persistenza.ds750_007 ds007, Bridator.obbedor.Base.Serv_Persistenza.ds750_007._750_007Row dr007, RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X802RFRow drX802, RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X802RFDataTable dtX802, string strBil, string strProsp)
        {
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr007);
            _objTrasferimentiEventHandler.ColorId.CreateShadow();

            dr007.S97ImmImmat = OkCampoLong(drX802, dtX802.X802_S97ImmImmatColumn);
            dr007.S98_c1FdoAmmort = OkCampoLong(drX802, dtX802.X802_S98_c1FdoAmmortColumn);
            dr007.S98_c2ImmMat = OkCampoLong(drX802, dtX802.X802_S98_c2ImmMatColumn);
            dr007.S99ImmFin = OkCampoLong(drX802, dtX802.X802_S99ImmFinColumn);
            dr007.S100Rimanenze = OkCampoLong(drX802, dtX802.X802_S100RimanenzeColumn);
            dr007.S101CrClienti = OkCampoLong(drX802, dtX802.X802_S101CrClientiColumn);
            dr007.S102AltriCred = OkCampoLong(drX802, dtX802.X802_S102AltriCredColumn);
            dr007.S103AttFinNoImm = OkCampoLong(drX802, dtX802.X802_S103AttFinNoImmColumn);
            dr007.S104DispLiq = OkCampoLong(drX802, dtX802.X802_S104DispLiqColumn);
            dr007.S105RatRiscAtt = OkCampoLong(drX802, dtX802.X802_S105RatRiscAttColumn);
            dr007.S107PN = OkCampoLong(drX802, dtX802.X802_S107PNColumn);
            dr007.S108FdoRisc = OkCampoLong(drX802, dtX802.X802_S108FdoRiscColumn);
            dr007.S109TFR = OkCampoLong(drX802, dtX802.X802_S109TFRColumn);
            dr007.S110DebEntro12 = OkCampoLong(drX802, dtX802.X802_S110DebEntro12Column);
            dr007.S111DebOltre12 = OkCampoLong(drX802, dtX802.X802_S111DebOltre12Column);
            dr007.S112DebFor = OkCampoLong(drX802, dtX802.X802_S112DebForColumn);
            dr007.S113AltriDeb = OkCampoLong(drX802, dtX802.X802_S113AltriDebColumn);
            dr007.S114RatRiscPass = OkCampoLong(drX802, dtX802.X802_S114RatRiscPassColumn);
            dr007.S116Ric = OkCampoLong(drX802, dtX802.X802_S116RicColumn);
            dr007.S117_c1CostiDip = OkCampoLong(drX802, dtX802.X802_S117_c1CostiDipColumn);
            dr007.S117_c2Costi = OkCampoLong(drX802, dtX802.X802_S117_c2CostiColumn);

            // Handler notifications are suspended from here until they are re-enabled after the
            // minusvalenze fields. Assignments in between still change the row but do not go
            // through the ColorId handler, so moving a field into or out of this window changes
            // how it is tracked.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;

            // strBil "0" fills only the c2 balance-sheet columns. "1" fills the c1/c3 columns,
            // unless the conversion flag is set. Any other value fills neither block.
            if (strBil == "0")
            {
                dr007.S54_c2Immobili = OkCampoLong(drX802, dtX802.X802_S54_c2ImmobiliColumn);
                dr007.S55_c2AttiImmat = OkCampoLong(drX802, dtX802.X802_S55_c2AttiImmatColumn);
                dr007.S56_c2AltreAtt = OkCampoLong(drX802, dtX802.X802_S56_c2AltreAttColumn);
                dr007.S57_c2Partec = OkCampoLong(drX802, dtX802.X802_S57_c2PartecColumn);
                dr007.S58_c2AltreAttFin = OkCampoLong(drX802, dtX802.X802_S58_c2AltreAttFinColumn);
                dr007.S59_c2ImpDiff = OkCampoLong(drX802, dtX802.X802_S59_c2ImpDiffColumn);
                dr007.S60_c2InvImm = OkCampoLong(drX802, dtX802.X802_S60_c2InvImmColumn);
                dr007.S61_c2Rim = OkCampoLong(drX802, dtX802.X802_S61_c2RimColumn);
                dr007.S62_c2Crediti = OkCampoLong(drX802, dtX802.X802_S62_c2CreditiColumn);
                dr007.S63_c2AttFin = OkCampoLong(drX802, dtX802.X802_S63_c2AttFinColumn);
                dr007.S64_c2FondiLiq = OkCampoLong(drX802, dtX802.X802_S64_c2FondiLiqColumn);
                dr007.S65_c2LavCorso = OkCampoLong(drX802, dtX802.X802_S65_c2LavCorsoColumn);
                dr007.S66_c2CapSociale = OkCampoLong(drX802, dtX802.X802_S66_c2CapSocialeColumn);
                dr007.S66_c4CapSociale = OkCampoLong(drX802, dtX802.X802_S66_c4CapSocialeColumn);
                dr007.S67_c2Riserve = OkCampoLong(drX802, dtX802.X802_S67_c2RiserveColumn);
                dr007.S68_c2UtiliEsPrec = OkCampoLong(drX802, dtX802.X802_S68_c2UtiliEsPrecColumn);
                dr007.S69_c2UtiliEs = OkCampoLong(drX802, dtX802.X802_S69_c2UtiliEsColumn);
                dr007.S70_c2FinObblig = OkCampoLong(drX802, dtX802.X802_S70_c2FinObbligColumn);
                dr007.S71_c2Banche = OkCampoLong(drX802, dtX802.X802_S71_c2BancheColumn);
                dr007.S72_c2AltrePass = OkCampoLong(drX802, dtX802.X802_S72_c2AltrePassColumn);
                dr007.S73_c2ImpDiff = OkCampoLong(drX802, dtX802.X802_S73_c2ImpDiffColumn);
                dr007.S74_c2Fondi = OkCampoLong(drX802, dtX802.X802_S74_c2FondiColumn);
                dr007.S74_c4Fondi = OkCampoLong(drX802, dtX802.X802_S74_c4FondiColumn);
                dr007.S75_c2Debiti = OkCampoLong(drX802, dtX802.X802_S75_c2DebitiColumn);
                dr007.S76_c2Finanz = OkCampoLong(drX802, dtX802.X802_S76_c2FinanzColumn);
                dr007.S77_c2Anticipi = OkCampoLong(drX802, dtX802.X802_S77_c2AnticipiColumn);
                dr007.S78_c2Passivita = OkCampoLong(drX802, dtX802.X802_S78_c2PassivitaColumn);
            }
            if (strBil == "1")
            {
                //========================================================================
                // Se flag conversione Euro non compilo colonna 1
                //========================================================================
                if (!_bolFlagConversione)
                {
                    dr007.S54_c1Immobili = OkCampoLong(drX802, dtX802.X802_S54_c1ImmobiliColumn);
                    dr007.S55_c1AttiImmat = OkCampoLong(drX802, dtX802.X802_S55_c1AttiImmatColumn);
                    dr007.S56_c1AltreAtt = OkCampoLong(drX802, dtX802.X802_S56_c1AltreAttColumn);
                    dr007.S57_c1Partec = OkCampoLong(drX802, dtX802.X802_S57_c1PartecColumn);
                    dr007.S58_c1AltreAttFin = OkCampoLong(drX802, dtX802.X802_S58_c1AltreAttFinColumn);
                    dr007.S59_c1ImpDiff = OkCampoLong(drX802, dtX802.X802_S59_c1ImpDiffColumn);
                    dr007.S60_c1InvImm = OkCampoLong(drX802, dtX802.X802_S60_c1InvImmColumn);
                    dr007.S61_c1Rim = OkCampoLong(drX802, dtX802.X802_S61_c1RimColumn);
                    dr007.S62_c1Crediti = OkCampoLong(drX802, dtX802.X802_S62_c1CreditiColumn);
                    dr007.S63_c1AttFin = OkCampoLong(drX802, dtX802.X802_S63_c1AttFinColumn);
                    dr007.S64_c1FondiLiq = OkCampoLong(drX802, dtX802.X802_S64_c1FondiLiqColumn);
                    dr007.S65_c1LavCorso = OkCampoLong(drX802, dtX802.X802_S65_c1LavCorsoColumn);
                    dr007.S66_c1CapSociale = OkCampoLong(drX802, dtX802.X802_S66_c1CapSocialeColumn);
                    dr007.S66_c3CapSociale = OkCampoLong(drX802, dtX802.X802_S66_c3CapSocialeColumn);
                    dr007.S67_c1Riserve = OkCampoLong(drX802, dtX802.X802_S67_c1RiserveColumn);
                    dr007.S68_c1UtiliEsPrec = OkCampoLong(drX802, dtX802.X802_S68_c1UtiliEsPrecColumn);
                    dr007.S69_c1UtiliEs = OkCampoLong(drX802, dtX802.X802_S69_c1UtiliEsColumn);
                    dr007.S70_c1FinObblig = OkCampoLong(drX802, dtX802.X802_S70_c1FinObbligColumn);
                    dr007.S71_c1Banche = OkCampoLong(drX802, dtX802.X802_S71_c1BancheColumn);
                    dr007.S72_c1AltrePass = OkCampoLong(drX802, dtX802.X802_S72_c1AltrePassColumn);
                    dr007.S73_c1ImpDiff = OkCampoLong(drX802, dtX802.X802_S73_c1ImpDiffColumn);
                    dr007.S74_c1Fondi = OkCampoLong(drX802, dtX802.X802_S74_c1FondiColumn);
                    dr007.S74_c3Fondi = OkCampoLong(drX802, dtX802.X802_S74_c3FondiColumn);
                    dr007.S75_c1Debiti = OkCampoLong(drX802, dtX802.X802_S75_c1DebitiColumn);
                    dr007.S76_c1Finanz = OkCampoLong(drX802, dtX802.X802_S76_c1FinanzColumn);
                    dr007.S77_c1Anticipi = OkCampoLong(drX802, dtX802.X802_S77_c1AnticipiColumn);
                    dr007.S78_c1Passivita = OkCampoLong(drX802, dtX802.X802_S78_c1PassivitaColumn);
                }
            }
            // The c2 balance-sheet fields are assigned here for every strBil value, outside the
            // suspended-handler window. So for strBil "0" they are written twice: the second write
            // repeats the values of the first, this time with the handler active. Any strBil other
            // than "0" or "1" still gets these columns.
            dr007.S54_c2Immobili = OkCampoLong(drX802, dtX802.X802_S54_c2ImmobiliColumn);
            dr007.S55_c2AttiImmat = OkCampoLong(drX802, dtX802.X802_S55_c2AttiImmatColumn);
            dr007.S56_c2AltreAtt = OkCampoLong(drX802, dtX802.X802_S56_c2AltreAttColumn);
            dr007.S57_c2Partec = OkCampoLong(drX802, dtX802.X802_S57_c2PartecColumn);
            dr007.S58_c2AltreAttFin = OkCampoLong(drX802, dtX802.X802_S58_c2AltreAttFinColumn);
            dr007.S59_c2ImpDiff = OkCampoLong(drX802, dtX802.X802_S59_c2ImpDiffColumn);
            dr007.S60_c2InvImm = OkCampoLong(drX802, dtX802.X802_S60_c2InvImmColumn);
            dr007.S61_c2Rim = OkCampoLong(drX802, dtX802.X802_S61_c2RimColumn);
            dr007.S62_c2Crediti = OkCampoLong(drX802, dtX802.X802_S62_c2CreditiColumn);
            dr007.S63_c2AttFin = OkCampoLong(drX802, dtX802.X802_S63_c2AttFinColumn);
            dr007.S64_c2FondiLiq = OkCampoLong(drX802, dtX802.X802_S64_c2FondiLiqColumn);
            dr007.S65_c2LavCorso = OkCampoLong(drX802, dtX802.X802_S65_c2LavCorsoColumn);
            dr007.S66_c2CapSociale = OkCampoLong(drX802, dtX802.X802_S66_c2CapSocialeColumn);
            dr007.S66_c4CapSociale = OkCampoLong(drX802, dtX802.X802_S66_c4CapSocialeColumn);
            dr007.S67_c2Riserve = OkCampoLong(drX802, dtX802.X802_S67_c2RiserveColumn);
            dr007.S68_c2UtiliEsPrec = OkCampoLong(drX802, dtX802.X802_S68_c2UtiliEsPrecColumn);
            dr007.S69_c2UtiliEs = OkCampoLong(drX802, dtX802.X802_S69_c2UtiliEsColumn);
            dr007.S70_c2FinObblig = OkCampoLong(drX802, dtX802.X802_S70_c2FinObbligColumn);
            dr007.S71_c2Banche = OkCampoLong(drX802, dtX802.X802_S71_c2BancheColumn);
            dr007.S72_c2AltrePass = OkCampoLong(drX802, dtX802.X802_S72_c2AltrePassColumn);
            dr007.S73_c2ImpDiff = OkCampoLong(drX802, dtX802.X802_S73_c2ImpDiffColumn);
            dr007.S74_c2Fondi = OkCampoLong(drX802, dtX802.X802_S74_c2FondiColumn);
            dr007.S74_c4Fondi = OkCampoLong(drX802, dtX802.X802_S74_c4FondiColumn);
            dr007.S75_c2Debiti = OkCampoLong(drX802, dtX802.X802_S75_c2DebitiColumn);
            dr007.S76_c2Finanz = OkCampoLong(drX802, dtX802.X802_S76_c2FinanzColumn);
            dr007.S77_c2Anticipi = OkCampoLong(drX802, dtX802.X802_S77_c2AnticipiColumn);
            dr007.S78_c2Passivita = OkCampoLong(drX802, dtX802.X802_S78_c2PassivitaColumn);

            // The income-statement fields S79 to S94 are copied only for strBil "0" or "1". For
            // any other value they keep whatever the row already holds.
            if (strBil == "0" || strBil == "1")
            {
                dr007.S79Ricavi = OkCampoLong(drX802, dtX802.X802_S79RicaviColumn);
                dr007.S80AltriRic = OkCampoLong(drX802, dtX802.X802_S80AltriRicColumn);
                dr007.S81VarRimanenze = OkCampoLong(drX802, dtX802.X802_S81VarRimanenzeColumn);
                dr007.S82MateriePrime = OkCampoLong(drX802, dtX802.X802_S82MateriePrimeColumn);
                dr007.S83CostiDip = OkCampoLong(drX802, dtX802.X802_S83CostiDipColumn);
                dr007.S84SvalAmm = OkCampoLong(drX802, dtX802.X802_S84SvalAmmColumn);
                dr007.S85AltriCosti = OkCampoLong(drX802, dtX802.X802_S85AltriCostiColumn);
                dr007.S86CostiTot = OkCampoLong(drX802, dtX802.X802_S86CostiTotColumn);
                dr007.S88RicaviDest = OkCampoLong(drX802, dtX802.X802_S88RicaviDestColumn);
                dr007.S89CostiDest = OkCampoLong(drX802, dtX802.X802_S89CostiDestColumn);
                dr007.S91AltriRicDest = OkCampoLong(drX802, dtX802.X802_S91AltriRicDestColumn);
                dr007.S92CostiDistrib = OkCampoLong(drX802, dtX802.X802_S92CostiDistribColumn);
                dr007.S93CostiAmm = OkCampoLong(drX802, dtX802.X802_S93CostiAmmColumn);
                dr007.S94AltriCostiOp = OkCampoLong(drX802, dtX802.X802_S94AltriCostiOpColumn);
            }

            // The possession flag and S120 are passed through Tracont.OkBarr, while every other
            // field goes through OkCampoLong or OkCampoShort.
            dr007.S42_c4PossDoc = Tracont.OkBarr(drX802.X802_S42_c4PossDoc);
            dr007.S42_c5CompPos = OkCampoLong(drX802, dtX802.X802_S42_c5CompPosColumn);
            dr007.S42_c6CompNeg = OkCampoLong(drX802, dtX802.X802_S42_c6CompNegColumn);

            dr007.S118_c2Minusv = OkCampoLong(drX802, dtX802.X802_S118_c2MinusvColumn);
            dr007.S119_c2Minusv = OkCampoLong(drX802, dtX802.X802_S119_c2MinusvColumn);
            dr007.S119_c4Minusv = OkCampoLong(drX802, dtX802.X802_S119_c4MinusvColumn);
            dr007.S119_c5Dividendi = OkCampoLong(drX802, dtX802.X802_S119_c5DividendiColumn);

            // Re-enabled before the S24/S25 fields so that those assignments are seen by the
            // handler again.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

            // The count fields (c1, c3) are read as short and the amount fields (c2, c4) as long,
            // matching the types of the target columns.
            dr007.S24_c1Num = OkCampoShort(drX802, dtX802.X802_S24_c1NumColumn);
            dr007.S24_c2Imp = OkCampoLong(drX802, dtX802.X802_S24_c2ImpColumn);
            dr007.S24_c3Num = OkCampoShort(drX802, dtX802.X802_S24_c3NumColumn);
            dr007.S24_c4Imp = OkCampoLong(drX802, dtX802.X802_S24_c4ImpColumn);
            dr007.S25_c1Num = OkCampoShort(drX802, dtX802.X802_S25_c1NumColumn);
            dr007.S25_c2Imp = OkCampoLong(drX802, dtX802.X802_S25_c2ImpColumn);
            dr007.S25_c3Num = OkCampoShort(drX802, dtX802.X802_S25_c3NumColumn);
            dr007.S25_c4Imp = OkCampoLong(drX802, dtX802.X802_S25_c4ImpColumn);

            // S120 is overwritten only for a row not yet in the dataset, or when the transfer
            // record is flagged as a variation. An existing row otherwise keeps bridator current value.
            if (dr007.RowState == DataRowState.Detached || drX802.X802_TraVariazione)
            {
                dr007.S120VarCritVal = Tracont.OkBarr(drX802.X802_S120VarCritVal);
            }

            if (dr007.AreaUpd)
            {
                // A new row is attached to the dataset only when something was actually written.
                // An untouched detached row is dropped and never reaches the dataset.
                if (dr007.RowState == DataRowState.Detached) ds007._750_007.Add_750_007Row(dr007);
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr007.ForzaQuadro, ds007);
                // Marks this section, income computation and full recalculation as pending for the
                // return.
                _drQuadriCompilati750.RichS = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";

                // The declaration type is copied into _shrmTipoDich just before
                // _WriteChkListContab, which is called right after.
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            // Shadow and handler are torn down in reverse order of setup. Every path through the
            // method reaches here, but an exception thrown earlier would skip it and leave the
            // handler attached to dr007.
            _objTrasferimentiEventHandler.ColorId.CloseShadow();
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr007);
        }


        /// <summary>
        /// Copies the deductible-donation amounts into section 302, a child of section 072. Section
        /// 302 is loaded from storage, or created detached if absent. Both rows are added to their
        /// datasets only when AreaUpd ends up true.
        /// </summary>
        private void _ErogazioniLiberali(ds750_072 ds072, ds750_072._750_072Row dr072, dsTmpTraSP.X802RFRow drX802, dsTmpTraSP.X802RFDataTable dtX802)
        {
            Conditions objConditions = new Conditions();
            string strWhere;
            var dsEroLib = new ds750_302();
            var dtEroLib = dsEroLib._750_302;
            ds750_302._750_302Row drEroLib;
            DataRow[] drRows;
            _PrepareConditionSon(dtEroLib.TableName, out objConditions, out strWhere);
            dsEroLib = (ds750_302)_objDsContanier.Load(dsEroLib, dtEroLib.TableName, objConditions, strWhere, out drRows, false);
            //----------------------------------------------------------------------------
            //Viene creata la riga se la tabella non esiste e non viene aggiunta al DS
            //sarà la funzione Update a gestire la vaidazione e l'inserimento sul DB
            //il parent è necessario per la ricostruzione dei campi unici (KeyModello)
            //----------------------------------------------------------------------------
            if (drRows == null || drRows.Length == 0)
            {
                drEroLib = dsEroLib._750_302.New_750_302Row();
                // The parent keys and custom codes must be set on a new row so bridator unique fields
                // can be rebuilt later. Sys_NumDic is parsed from the parent key, so a non-numeric
                // KeyDic throws FormatException here.
                drEroLib.ChiavePadreDic = _drAnagragrafica750.KeyDic;
                drEroLib.ChiavePadreCustom = "072";
                drEroLib.ChiaveCustom = "302";
                drEroLib.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                drEroLib.Sys_NumDic = int.Parse(drEroLib.ChiavePadreDic);
                // Starts false so that only writes made through the handler can mark the row for
                // update. If it stayed false, nothing in this method is saved.
                drEroLib.AreaUpd = false;
            }
            else drEroLib = (ds750_302._750_302Row)drRows[0];
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(drEroLib);
            _objTrasferimentiEventHandler.ColorId.CreateShadow();
            //----------------------
            //Assegnazione Colonne
            //----------------------
            drEroLib.TotaleErog = OkCampoLong(drX802, dtX802.X802_TotaleErogColumn);
            drEroLib.ErogLibLettA = OkCampoLong(drX802, dtX802.X802_ErogLibLettAColumn);
            drEroLib.ErogLibLettB = OkCampoLong(drX802, dtX802.X802_ErogLibLettBColumn);
            drEroLib.ErogLibLettD = OkCampoLong(drX802, dtX802.X802_ErogLibLettDColumn);
            drEroLib.ErogLibLettG = OkCampoLong(drX802, dtX802.X802_ErogLibLettGColumn);
            drEroLib.ErogLibLettH = OkCampoLong(drX802, dtX802.X802_ErogLibLettHColumn);
            drEroLib.ErogLibLettO = OkCampoLong(drX802, dtX802.X802_ErogLibLettOColumn);
            drEroLib.ErogLibLettO_ter = OkCampoLong(drX802, dtX802.X802_ErogLibLettO_terColumn);
            drEroLib.ErogLibLettDed = OkCampoLong(drX802, dtX802.X802_ErogLibLettDedColumn);
            //-----------------
            //Aggiornamento
            //-----------------
            if (drEroLib.AreaUpd)
            {
                // The child row is added before the parent check, but only the parent 072 row has
                // AreaUpd forced to true. The 302 row's AreaUpd is already true inside this
                // branch.
                if (drEroLib.RowState == DataRowState.Detached) dsEroLib._750_302.Add_750_302Row(drEroLib);
                // A detached parent must be attached along with bridator child. Otherwise the new 302
                // row would reference a 072 row that is never saved.
                if (dr072.RowState == DataRowState.Detached)
                {
                    dr072.AreaUpd = true;
                    ds072._750_072.Add_750_072Row(dr072);
                }
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(drEroLib.ForzaQuadro, dsEroLib);
                // Flags this section, income computation and recalculation as pending, like
                // _WriteRS does for bridator own section.
                _drQuadriCompilati750.RichF = "X";
                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";

                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
                // Runs only for the donation section, after the checklist write.
                _AggDatiUltVarQuaRERFRG();
            }
            _objTrasferimentiEventHandler.ColorId.CloseShadow();
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(drEroLib);
        }

        #endregion


       

    }
}
