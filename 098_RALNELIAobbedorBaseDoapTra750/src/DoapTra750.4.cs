using System;
using System.Data;
using System.IO;
using System.Windows.Forms;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Serv_Utility;
using Bridator.obbedor.Base.Serv_Persistenza;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {
        #region "Funzioni Private"
        /// <summary>
        /// Fills default checklist answers for a new return. The order of the blocks matters
        /// because later assignments overwrite earlier ones on the same fields.
        /// </summary>
        void _InsDatiDefaultCheckList(Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_088Row dr088)
        {
            dr088.ChkLst_LettNo = "X";
            dr088.ChkLst_DocNo = "X";
            dr088.ChkLst_ConvNo = "X";
            dr088.ChkLst_AnagNo = "X";
            dr088.ChkLst_RappNo = "X";
            dr088.ChkLst_AmmNo = "X";
            dr088.ChkLst_SociNo = "X";
            dr088.ChkLst_PartNo = "X";
            dr088.ChkLst_TraDaF24No = "X";
            dr088.ChkLst_GetImmoNo = "X";
            dr088.ChkLst_TraIvaNo = "X";
            dr088.ChkLst_TraImpNo = "X";
            dr088.ChkLst_TraBilNo = "X";
            dr088.ChkLst_TraContNo = "X";
            dr088.ChkLst_PagheNo = "X";
            dr088.ChkLst_QuaRFRGNo = "X";
            dr088.ChkLst_ISANo = "X";
            dr088.ChkLst_AnomNo = "X";
            dr088.ChkLst_CompNo = "X";
            dr088.ChkLst_TraInF24No = "X";
            dr088.ChkLst_QuaVerNo = "X";
            dr088.ChkLst_TraRH740No = "X";
            dr088.ChkLst_StRipUtNo = "X";
            dr088.ChkLst_ImpTelNo = "X";
            dr088.ChkLst_ImpTel_INo = "X";
            dr088.ChkLst_LettSalNo = "X";
            dr088.ChkLst_LettAccNo = "X";
            dr088.ChkLst_AbLasNo = "X";
            dr088.ChkLst_FornTempNo = "X";
            dr088.ChkLst_FTmp_IRPNo = "X";
            dr088.ChkLst_FornNo = "X";
            dr088.ChkLst_FornIRAPNo = "X";

            // This block deliberately overrides the "X" just set on the No answers for convention,
            // registry, representative, administrators, partners and shareholdings. They end up
            // marked "not necessary" instead, so moving it above the first block would leave both
            // No and UnNec marked.
            dr088.ChkLst_ConvYes = " ";
            dr088.ChkLst_ConvNo = " ";
            dr088.ChkLst_ConvUnNec = "X";
            dr088.ChkLst_AnagYes = " ";
            dr088.ChkLst_AnagNo = " ";
            dr088.ChkLst_AnagUnNec = "X";
            dr088.ChkLst_RappYes = " ";
            dr088.ChkLst_RappNo = " ";
            dr088.ChkLst_RappUnNec = "X";
            dr088.ChkLst_AmmYes = " ";
            dr088.ChkLst_AmmNo = " ";
            dr088.ChkLst_AmmUnNec = "X";
            dr088.ChkLst_SociYes = " ";
            dr088.ChkLst_SociNo = " ";
            dr088.ChkLst_SociUnNec = "X";
            dr088.ChkLst_PartYes = " ";
            dr088.ChkLst_PartNo = " ";
            dr088.ChkLst_PartUnNec = "X";

            // With GestF24 equal to 1, the F24 transfer answer is moved from No to "not
            // necessary"; any other value keeps the No set above.
            if (dr088.GestF24 == 1)
            {
                dr088.ChkLst_TraInF24No = " ";
                dr088.ChkLst_TraInF24UnNec = "X";
            }

            dr088.ChkLst_ImpCaFiYes = " ";
            dr088.ChkLst_ImpCaFiNo = " ";
            dr088.ChkLst_ImpCaFiUnNec = "X";
            dr088.ChkLst_ImpPDSYes = " ";
            dr088.ChkLst_ImpPDSNo = " ";
            dr088.ChkLst_ImpPDSUnNec = "X";

            // Copied from the class field form070Row, not from dr088, so that row has to be in
            // place before this method runs.
            dr088.ConsideraVersato = form070Row.F24SoloVers;
        }

        #region Scrive dati rapp. rapp.
        void _ScriviDatiRapRes(Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row dr001, RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr801)
        {
            // Only the representative's phone is copied; other representative data on dr001 is
            // left as it is.
            dr001.TelefonoR = dr801.X801_TelefonoR;
        }
        #endregion
        #region Scrive dati Attività
        void _ScriviDatiAtt(Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row dr001, RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr801)
        {
            // && binds tighter than ||, so a row that is still detached always takes the activity
            // code and description; an attached row takes them only when X801_RipCodif is set and
            // the code is not blank.
            if (dr001.RowState == DataRowState.Detached || dr801.X801_RipCodif && !string.IsNullOrEmpty(dr801.X801_Codif.Trim()))
            {
                dr001.Codif = dr801.X801_Codif;
                dr001.DesAt = dr801.X801_DesAt;
            }
        }
        #endregion
        #region Scrive dati domicilio fiscale.
        void _ScriviDatiFis(Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row dr001, RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr801)
        {
            // The fiscal address fields are copied unconditionally, so blank source values
            // overwrite what the return already holds.
            dr001.MMFis = dr801.X801_MMFis;
            dr001.AAFis = dr801.X801_AAFis;
            dr001.CodComFis = dr801.X801_CodComFis;
            dr001.ComFis = dr801.X801_ComFis;
            dr001.ProFis = dr801.X801_ProFis;
            dr001.CapFis = dr801.X801_CapFis;
            dr001.IndFis = dr801.X801_IndFis;
            if (!string.IsNullOrEmpty(dr801.X801_CodReg_Irap.Trim()))
                dr001.CodReg_Irap = dr801.X801_CodReg_Irap.Trim().PadLeft(dr801.X801_CodReg_Irap.Length, '0');
            // Runs even when the code was not copied, so the description is always recomputed from
            // whatever code the row now holds.
            dr001.DesReg_Irap = _RetDesRegione(dr001.CodReg_Irap);
        }
        #endregion
        #region Scrive dati sede legale.
        void _ScriviDatiLeg(Bridator.obbedor.Base.Serv_Persistenza.dsAnagrafica750._750_001Row dr001, RALNELIA.obbedor.Base.Serv_PerSysTracont.dsTmpTraSP.X801AnagraRow dr801)
        {
            // The legal address is overwritten field by field with no blank check, unlike the
            // activity and IRAP region fields.
            dr001.MMLeg = dr801.X801_MMLeg;
            dr001.AALeg = dr801.X801_AALeg;
            dr001.CodComLeg = dr801.X801_CodComLeg;
            dr001.ComLeg = dr801.X801_ComLeg;
            dr001.ProLeg = dr801.X801_ProLeg;
            dr001.CapLeg = dr801.X801_CapLeg;
            dr001.IndLeg = dr801.X801_IndLeg;
        }
        #endregion
        void _W_UpdAnagrafica()
        {
            short shr = 0;
            if (_shrmTipoDich != 0)
                _drAnagragrafica750.TipoDich = _shrmTipoDich;
            if (_shrmTipoDich_Irap != 0)
                _drAnagragrafica750.TipoDich_IRAP = _shrmTipoDich_Irap;
            if (_drAnagragrafica750.TipoDich != 0)
                shr = 0;
            // ReddIrap ends as 0 when only the income return type (or neither) is set, 1 when only
            // the IRAP type is set, and 2 when both are set.
            if (_drAnagragrafica750.TipoDich_IRAP != 0)
                shr = 1; ;
            if (_drAnagragrafica750.TipoDich != 0 & _drAnagragrafica750.TipoDich_IRAP != 0)
                shr = 2;
            _drAnagragrafica750.ReddIrap = shr;
            // Pending types are cleared so a later call does not apply them again; a zero pending
            // value never overwrites the stored type.
            _shrmTipoDich = 0;
            _shrmTipoDich_Irap = 0;
        }
        void _WriteChkListContab()
        {
            // Exactly one of Yes, No and UnNec is marked, so the other two are blanked here.
            _drQuadriCompilati750.ChkLst_TraContYes = "X";
            _drQuadriCompilati750.ChkLst_TraContNo = " ";
            _drQuadriCompilati750.ChkLst_TraContUnNec = " ";
        }
        void _AggDatiUltVarQuaRERFRG()
        {
            // Stamps the date and time of the latest change to the RE/RF/RG sections.
            _drQuadriCompilati750.DatVarRERFRG = Calcoli.RetCurDate();
            _drQuadriCompilati750.OraVarRERFRG = Calcoli.RetCurTime();
        }
        void _WriteDataChkListContab()
        {
            // Stamps when the accounting checklist answer was last written; kept separate from the
            // RE/RF/RG stamp.
            _drQuadriCompilati750.Var_DataContab = Calcoli.RetCurDate();
            _drQuadriCompilati750.Var_OraContab = Calcoli.RetCurTime();
        }

        /// <summary>
        /// Writes one line of the recovery report. Message 0 writes the header block, and every
        /// other handled number writes one table row built from the current return's period, type
        /// and simulation flag.
        /// </summary>
        void _Message(StreamWriter objStreamWriter, string strWDich, int intNumMsg, string strQuadro, string strCodFis, string strValue = "")
        {
            string
                strMessaggio1 = "",
                strMessaggio2 = "",
                strMessaggio3 = "",
                strMessaggio4 = "";
            string strMessaggio
                = "",
                wIniEs = "",
                wFinEs = "",
                wTipoDic = " ",
                wSimulaz = " ";
            string impLine = "";

            string strVuoto = new string(' ', 10);
            string strVuoto1 = new string(' ', 10);

            // PadRight only lengthens: "12" becomes "1200", while a value longer than 4 characters
            // is written whole and shifts the following columns.
            strWDich = strWDich.PadRight(4, '0');
            // When no period date is known, the 10 blanks keep the column at the same width as a
            // formatted "##/##/####" date.
            if (!string.IsNullOrEmpty(_strIniEs))
                strVuoto = Calcoli.FormattaDato(_strIniEs, "##/##/####");
            if (!string.IsNullOrEmpty(_strFinEs))
                strVuoto1 = Calcoli.FormattaDato(_strFinEs, "##/##/####");

            // PadRight(1) turns an empty flag into a single blank so the S column never collapses.
            wSimulaz = _strSimulazione.Trim().PadRight(1, ' ');
            // Values outside 1..5 leave wTipoDic as a blank in the T column; the header legend
            // lists the five letters used.
            switch (_shrTipoDichiarazione)
            {
                case 1:
                    {
                        wTipoDic = "O";
                        break;
                    }

                case 2:
                    {
                        wTipoDic = "C";
                        break;
                    }

                case 3:
                    {
                        wTipoDic = "I";
                        break;
                    }

                case 4:
                    {
                        wTipoDic = "R";
                        break;
                    }

                case 5:
                    {
                        wTipoDic = "A";
                        break;
                    }
            }

            // Codes not listed here are written as passed in, untrimmed, then padded below.
            switch (strQuadro.Trim())
            {
                case "A":
                    {
                        strQuadro = "Frontespizio";
                        break;
                    }

                case "D":
                    {
                        strQuadro = "Quadro RD";
                        break;
                    }

                case "E":
                    {
                        strQuadro = "RE/Dati x ISA";
                        break;
                    }

                case "F":
                    {
                        strQuadro = "RF/Dati x ISA";
                        break;
                    }

                case "G":
                    {
                        strQuadro = "RG/Dati x ISA";
                        break;
                    }

                case "I":
                    {
                        strQuadro = "Quadro IP";
                        break;
                    }

                case "C1":
                    {
                        strQuadro = "Quadro AC";
                        break;
                    }

                case "C2":
                    {
                        strQuadro = "Quadro AC-For";
                        break;
                    }

                case "EC":
                    {
                        strQuadro = "Ex quadro EC";
                        break;
                    }

                case "AC":
                    {
                        strQuadro = "Acconti";
                        break;
                    }

                case "OP":
                    {
                        strQuadro = "Soc. no op.";
                        break;
                    }

                case "IS":
                    {
                        strQuadro = "Quadro IS Sez. X";
                        break;
                    }

                case "RX":
                    {
                        strQuadro = "Quadro RX";
                        break;
                    }

                case "EX":
                    {
                        strQuadro = "Quadro IS I/II";
                        break;
                    }
            }

            strQuadro = strQuadro.PadRight(17, ' ');

            int impLen = 57;
            string wMessaggio;
            // Numbers with no case here (such as 6, 7, 12 or 18) write nothing to the report.
            switch (intNumMsg)
            {
                case 0:
                    {
                        // DateTime.Now.ToString() follows the current culture, so the date format
                        // in the header depends on the machine's regional settings.
                        strMessaggio1 = " RECUPERO DEI DATI DA CONTABILITA'/PAGHE " + new string(' ', 61) + "  DATA: " + DateTime.Now.ToString();
                        strMessaggio2 = " * = DATI RECUPERATI  X = RECUPERO DATI ESEGUITO  S = SIMULAZIONE";
                        strMessaggio4 = " T = TIPO DICHIARAZIONE (O =ORDINARIA; C =CORRETTIVA NEI TERMINI; I =INTEGRATIVA; R =RETTIFICATIVA; A =INTEGRATIVA ART.2 C.8)";
                        strMessaggio3 = "+------+----------+----------+-+-+-----------------+------------------+-+--------------------------------------------------------+";
                        strMessaggio = "|  SP  | INI. ES. | FIN. ES. |T|S|CODICE FISCALE   |*                 |X|MANCATO RECUPERO: QUADRI NON INSERITI/NON AGGIORNATI    |";
                        objStreamWriter.WriteLine(strMessaggio1);
                        objStreamWriter.WriteLine(strMessaggio2);
                        objStreamWriter.WriteLine(strMessaggio4);
                        objStreamWriter.WriteLine(strMessaggio3);
                        objStreamWriter.WriteLine(strMessaggio);
                        objStreamWriter.WriteLine(strMessaggio3);
                        break;
                    }

                case 1:
                    {
                        // Case 1 is the only message that marks the X column: data for this return
                        // was recovered.
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, "X", new string(' ', impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 2:
                    {
                        // Messages that refer to no usable return print "----" in the SP column
                        // instead of the return code.
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { "----", strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Altro utente attivo".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 3:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { "----", strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Codice fiscale errato".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 4:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Dichiarazione chiusa".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 5:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { "----", strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Dichiarazione inesistente in archivio Redditi SP".PadRight(impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 8:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { "----", strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Nome file sequenziali con estensione".PadRight(impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 9:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "E' necessario eseguire la conversione".PadRight(impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 10:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { "----", strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Tipo dichiarazione non ammesso".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 11:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Tipo dichiarazione incongruente".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 13:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Quadro RF bloccato".PadRight(impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 14:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Quadro RG bloccato".PadRight(impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 15:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Quadro IRAP bloccato".PadRight(impLen) });

                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 16:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Quadro RE bloccato".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

                case 17:
                    {
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", "Dati gia' recuperati da Calcolo Imposte".PadRight(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }
                case 22:
                    {
                        // This is the only message that uses strValue: the trimmed field name is
                        // embedded and the line is limited to impLen characters via Left, whereas
                        // the other texts are only padded.
                        impLine = ("Campo '" + strValue.Trim() + "' negativo.'").PadRight(impLen);
                        wMessaggio = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|", new object[] { strWDich, strVuoto, strVuoto1, wTipoDic, wSimulaz, strCodFis, strQuadro, " ", impLine.Left(impLen) });
                        objStreamWriter.WriteLine(wMessaggio);
                        break;
                    }

            }
        }
        #endregion
    }
}
