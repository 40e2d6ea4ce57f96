/*
 * Copies address and contact data from a temporary transfer row (X801) into the 760 anagrafica
 * row, sets the declaration types and the combined ReddIrap flag, stamps the current date and time
 * on checklist and compiled records, and writes fixed-width report lines and a per-user log. The
 * copy helpers take both rows as arguments. The rest work through instance fields such as
 * _drAnagragrafica760, _drQuadriCompilati760, _shrmTipoDich and _swFileLogJaltevia. A report is
 * written to its StreamWriter by calling _Message with code 0 for the header, then once per row
 * with the other codes. The log writer is opened lazily by PrintLog_Jaltevia and set back to null
 * by CloseLog_Jaltevia, so a later PrintLog_Jaltevia opens it again.
 */
using System;
using System.IO;
using System.Windows.Forms;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.p760.Base.Serv_Persistenza;


namespace RALNELIA.p760.Base.Doap_Tra760
{
	public partial class DoapTra760 
	{
		/// <summary>
		/// Copies the six fields of the fifth residence set (municipality code and name, province,
		/// postal code, address, phone) straight across. There is no trimming or emptiness check,
		/// so blank source values overwrite whatever the 760 row held.
		/// </summary>
		private void _ScriviDatiIncRes5(dsAnagrafica760._760_001Row dr001, dsTmpTraSC.X801AnagraRow dr801)
		{
			dr001.CodComResInc5 = dr801.X801_CodComResInc5;
			dr001.ComResInc5 = dr801.X801_ComResInc5;
			dr001.ProResInc5 = dr801.X801_ProResInc5;
			dr001.CapResInc5 = dr801.X801_CapResInc5;
			dr001.IndResInc5 = dr801.X801_IndResInc5;
			dr001.TelefonoInc5 = dr801.X801_TelefonoInc5;
		}

		/// <summary>
		/// Same one-to-one copy as the fifth set, applied to the fourth set of residence fields.
		/// </summary>
		private void _ScriviDatiIncRes4(dsAnagrafica760._760_001Row dr001, dsTmpTraSC.X801AnagraRow dr801)
		{
			dr001.CodComResInc4 = dr801.X801_CodComResInc4;
			dr001.ComResInc4 = dr801.X801_ComResInc4;
			dr001.ProResInc4 = dr801.X801_ProResInc4;
			dr001.CapResInc4 = dr801.X801_CapResInc4;
			dr001.IndResInc4 = dr801.X801_IndResInc4;
			dr001.TelefonoInc4 = dr801.X801_TelefonoInc4;
		}

		private void _ScriviDatiIncRes3(dsAnagrafica760._760_001Row dr001, dsTmpTraSC.X801AnagraRow dr801)
		{
			dr001.CodComResInc3 = dr801.X801_CodComResInc3;
			dr001.ComResInc3 = dr801.X801_ComResInc3;
			dr001.ProResInc3 = dr801.X801_ProResInc3;
			dr001.CapResInc3 = dr801.X801_CapResInc3;
			dr001.IndResInc3 = dr801.X801_IndResInc3;
			dr001.TelefonoInc3 = dr801.X801_TelefonoInc3;
		}

		private void _ScriviDatiIncRes2(dsAnagrafica760._760_001Row dr001, dsTmpTraSC.X801AnagraRow dr801)
		{
			dr001.CodComResInc2 = dr801.X801_CodComResInc2;
			dr001.ComResInc2 = dr801.X801_ComResInc2;
			dr001.ProResInc2 = dr801.X801_ProResInc2;
			dr001.CapResInc2 = dr801.X801_CapResInc2;
			dr001.IndResInc2 = dr801.X801_IndResInc2;
			dr001.TelefonoInc2 = dr801.X801_TelefonoInc2;
		}

		/// <summary>
		/// First residence set, whose fields carry no number suffix; the numbered variants above
		/// copy the same six fields.
		/// </summary>
		private void _ScriviDatiIncRes(dsAnagrafica760._760_001Row dr001, dsTmpTraSC.X801AnagraRow dr801)
		{
			dr001.CodComResInc = dr801.X801_CodComResInc;
			dr001.ComResInc = dr801.X801_ComResInc;
			dr001.ProResInc = dr801.X801_ProResInc;
			dr001.CapResInc = dr801.X801_CapResInc;
			dr001.IndResInc = dr801.X801_IndResInc;
			dr001.TelefonoInc = dr801.X801_TelefonoInc;
		}

		/// <summary>
		/// Only the phone number is copied for this group; no other field of the 760 row is touched
		/// here.
		/// </summary>
		private void _ScriviDatiRapRes(dsAnagrafica760._760_001Row dr001, dsTmpTraSC.X801AnagraRow dr801)
		{
			dr001.TelefonoR = dr801.X801_TelefonoR;
		}

		private void _ScriviDatiRisIrap(dsAnagrafica760._760_001Row dr001, dsTmpTraSC.X801AnagraRow dr801)
		{
			// A code that is blank after trimming leaves CodReg_Irap as it was, so an empty source
			// never clears an existing region code.
			if (!string.IsNullOrEmpty (dr801.X801_CodReg_Irap.Trim()))
				dr001.CodReg_Irap = dr801.X801_CodReg_Irap.Trim().PadLeft(dr801.X801_CodReg_Irap.Length, '0');
			// The region is always looked up again from CodReg_Irap, even when the code was not
			// updated above, so Regione stays consistent with the stored code.
			dr001.Regione = _RetDatiRegione(dr001.CodReg_Irap);
		}

		private void _ScriviDatiFis(dsAnagrafica760._760_001Row dr001, dsTmpTraSC.X801AnagraRow dr801)
		{
			// Copies the six fields of this address group one to one, blanks included.
			dr001.VarFis = dr801.X801_VarFis;
			dr001.CodComFis = dr801.X801_CodComFis;
			dr001.ComFis = dr801.X801_ComFis;
			dr001.ProFis = dr801.X801_ProFis;
			dr001.CapFis = dr801.X801_CapFis;
			dr001.IndFis = dr801.X801_IndFis;
		}

		private void _ScriviDatiLeg(dsAnagrafica760._760_001Row dr001, dsTmpTraSC.X801AnagraRow dr801)
		{
			// Same one-to-one copy for the second address group, blanks included.
			dr001.VarLeg = dr801.X801_VarLeg;
			dr001.CodComLeg = dr801.X801_CodComLeg;
			dr001.ComLeg = dr801.X801_ComLeg;
			dr001.ProLeg = dr801.X801_ProLeg;
			dr001.CapLeg = dr801.X801_CapLeg;
			dr001.IndLeg = dr801.X801_IndLeg;
		}

		/// <summary>
		/// Applies pending declaration types to the anagrafica row and derives ReddIrap from the
		/// values stored after that.
		/// </summary>
		private void _W_UpdAnagrafica()
		{
			Int16 ReddIrap = 0;
            // A pending value of zero means "not set": it leaves the stored type unchanged instead
            // of clearing it.
            if (_shrmTipoDich != 0)
                _drAnagragrafica760.TipoDich = _shrmTipoDich;
            if (_shrmTipoDich_Irap != 0)
                _drAnagragrafica760.TipoDich_IRAP = _shrmTipoDich_Irap;


            // ReddIrap is 0 when only TipoDich is set or neither is, 1 when only TipoDich_IRAP is
            // set, and 2 when both are. For example, TipoDich 1 with TipoDich_IRAP 3 gives 2.
            if (_drAnagragrafica760.TipoDich != 0)
                ReddIrap = 0;
            if (_drAnagragrafica760.TipoDich_IRAP != 0)
                ReddIrap = 1;
            if(_drAnagragrafica760.TipoDich != 0 && _drAnagragrafica760.TipoDich_IRAP != 0)
                ReddIrap = 2;


			_drAnagragrafica760.ReddIrap = ReddIrap;

            // Clearing the pending values means each one is applied once; a second call without
            // new values keeps what is stored.
            _shrmTipoDich = 0;
            _shrmTipoDich_Irap = 0;
		}

		private void _WriteChkListContab()
		{
			// Marks the "yes" box and blanks the other two, so exactly one of the three checklist
			// options shows as selected.
			_drQuadriCompilati760.ChkLst_TraContYes = "X";
			_drQuadriCompilati760.ChkLst_TraContNo = " ";
			_drQuadriCompilati760.ChkLst_TraContUnNec = " ";
		}

		private void _AggDatiUltVarQuaRERFRG()
		{
			// Records when the RE/RF/RG data was last changed, as separate date and time values
			// from the shared utility.
			compiled100Record.DatVarRERFRG = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.RetCurDate();
			compiled100Record.OraVarRERFRG = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.RetCurTime();
		}

		private void _WriteDataChkListContab()
		{
			// Same date and time stamp, written to the checklist's accounting fields.
			_drQuadriCompilati760.Var_DataContab = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.RetCurDate();
			_drQuadriCompilati760.Var_OraContab = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.RetCurTime();
		}

		/// <summary>
		/// Writes one line of the fixed-width recovery report. Code 0 writes the header block; the
		/// other handled codes each write a single row whose columns line up with that header.
		/// </summary>
		private void _Message(StreamWriter objStreamWriter, string strWDich, int intNumMsg, string strQuadro, string strCodFis, string strSocEnte, string strQuaErr = "", string strValue = "")
		{
			string testa1 = "";
			string testa2 = "";
			string testa3 = "";
			string testa4 = "";
			string testa5 = "";
			string strSocEnte2 = " ";
			string TipoDic = " ";
			string Dich = " ";
			
			string str = "";
			string strData_INI_ES = new string(' ', 10);
			string strDATA_FIN_ES = new string(' ', 10);

			// Pads short numbers on the right with zeros ("12" becomes "1200"); values of four or
			// more characters pass through unchanged.
			strWDich = strWDich.PadRight(4, '0');
			
			// "0" maps to S and "1" to E, as in the header legend; any other value leaves a single
			// space in the M column.
			switch (strSocEnte)
			{
				case "0":
					strSocEnte2 = "S";
					break;
				case "1":
					strSocEnte2 = "E";
					break;
			}

			// Dates default to ten spaces so the columns stay aligned when a period bound is
			// missing; otherwise the mask gives a ten-character dd/mm/yyyy shape.
			if (! string.IsNullOrEmpty (_strIniEs)) 
				strData_INI_ES = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.FormattaDato(_strIniEs, "##/##/####");
			if (!string.IsNullOrEmpty (_strFinEs)) 
				strDATA_FIN_ES = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.FormattaDato(_strFinEs, "##/##/####");

			// Ensures the Z column has at least one character; an empty simulation flag becomes a
			// space.
			Dich = _strSimulazione.Trim().PadRight(1, ' ');

			// Codes 1 to 5 map to the letters explained in the header legend; any other value
			// leaves a space in the T column.
			switch (_shrTipoDichiarazione)
			{

				case  1:
					TipoDic = "O";
					break;
				case  2:
					TipoDic = "C";
					break;
				case  3:
					TipoDic = "I";
					break;
				case  4:
					TipoDic = "R";
					break;
				case  5:
					TipoDic = "A";
					break;
			}
				

			// Short codes become readable section names. An unknown code is kept as passed,
			// untrimmed.
			switch (strQuadro.Trim())
			{

				case "A" :
					strQuadro = "Frontespizio";
					break;
				case "D" :
					strQuadro = "Quadro RD";
					break;
				case "E" :
					strQuadro = "RE/Dati x ISA";
					break;
				case "F" :
					strQuadro = "RF/Dati x ISA";
					break;
				case "G" :
					strQuadro = "RG/Dati x ISA";
					break;
				case "Q" :
					strQuadro = "Quadro IC1/IE";
					break;
				case "Q2" :
					strQuadro = "Quadro IC2";
					break;
				case "C1" :
					strQuadro = "Quadro AC";
					break;
				case "C2" :
					strQuadro = "Quadro AC-For";
					break;
				case "EC" :
					strQuadro = "Ex quadro EC";
					break;
				case "IR" :
					strQuadro = "Quadro IR EP";
					break;
				case "N" :
					strQuadro = "Acconti IRES/IRAP";
					break;
				case "OP" :
					strQuadro = "Soc. no op.";
					break;
				case "F2" :
					strQuadro = "ACE-Conf.";
					break;
				case "F3" :
					strQuadro = "Erog. liberali";
					break;
				case "IS" :
					strQuadro = "Quadro IS Sez. X";
					break;
				case "RX" :
					strQuadro = "Quadro RX";
					break;
				case "EX" :
					strQuadro = "Quadro IS I/II";
					break;

			}
			// Seventeen characters is the width of the "*" column in the header row. Longer text
			// is not cut.
			strQuadro = strQuadro.PadRight(17, ' ');

			// Per inizializzare files di messaggi

			switch (intNumMsg)
			{
				// Codes handled are 0 to 15 and 17 to 23; any other code, 16 included, writes
				// nothing.
				case  0:
					// The title is padded so the timestamp sits at the right end of the header
					// block.
					testa1 = " RECUPERO DEI DATI DA CONTABILITA'/PAGHE " + new string (' ', 61) + "  DATA: " + DateTime.Now.ToString();
					testa2 = " * = DATI RECUPERATI  X = RECUPERO DATI ESEGUITO  Z = SIMULAZIONE  M = TIPO MODELLO (S = SOCIETA'; E = ENTI)";
					testa4 = " T = TIPO DICHIARAZIONE (O =ORDINARIA; C =CORRETTIVA NEI TERMINI; I =INTEGRATIVA; R =RETTIFICATIVA; A =INTEGRATIVA ART.2 C.8)";
					testa3 = "+------+----------+----------+-+-+-----------------+-+-----------------+-+-------------------------------------------------------+";
					testa5 = "|SC/ENC| INI. ES. | FIN. ES. |T|Z|CODICE FISCALE   |M|*                |X|MANCATO RECUPERO: QUADRI NON INSERITI/NON AGGIORNATI   |";

					// Order of output: title, two legend lines, border, column titles, border.
					// testa4 is written before testa3.
					objStreamWriter.WriteLine(testa1);
					objStreamWriter.WriteLine(testa2);
					objStreamWriter.WriteLine(testa4);
					objStreamWriter.WriteLine(testa3);
					objStreamWriter.WriteLine(testa5);
					objStreamWriter.WriteLine(testa3);
					
					break;

				// The successful case: the only row with "X" in the recovery column, with a blank
				// 55-character message.
				case  1:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, "X", "                                                       ");
					objStreamWriter.WriteLine(str);
					break;

				// Rows for codes 2, 3, 5, 7, 8 and 13 show "----" in place of the number. The
				// other rows show the padded number.
				case  2:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", "----", strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Altro utente attivo                                    ");
					objStreamWriter.WriteLine(str);
					break;

				case  3:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", "----", strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Codice fiscale errato                                  ");
					objStreamWriter.WriteLine(str);
					break;

				case  4:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Dichiarazione chiusa                                   ");
					objStreamWriter.WriteLine(str);
					break;

				case  5:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", "----", strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Dichiarazione inesistente in archivio Redditi SC/ENC   ");
					objStreamWriter.WriteLine(str);
					break;

				case  6:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Tipo modello incongruente                              ");
					objStreamWriter.WriteLine(str);
					break;

				case  7:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", "----", strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "E' necessario eseguire la conversione                  ");
					objStreamWriter.WriteLine(str);
					break;

				case  8:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", "----", strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Nome file sequenziali con estensione                   ");
					objStreamWriter.WriteLine(str);
					break;

				case  9:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Manca codice fiscale funzionario                       ");
					objStreamWriter.WriteLine(str);
					break;

				case  10:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Assente barr. modello IRAP Enti pubblici nel front.    ");
					objStreamWriter.WriteLine(str);
					break;

				case  11:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Presente barr. modello IRAP Enti pubblici nel front.   ");
					objStreamWriter.WriteLine(str);
					break;

				case  12:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Tipo Ente valore errato inserire 0 o 1                 ");
					objStreamWriter.WriteLine(str);
					break;

				case  13:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", "----", strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Tipo dichiarazione non ammesso                         ");
					objStreamWriter.WriteLine(str);
					break;

				case  14:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Tipo dichiarazione incongruente                        ");
					objStreamWriter.WriteLine(str);
					break;

				case  15:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Recuperati valori non congruenti con Tipo Redditi      ");
					objStreamWriter.WriteLine(str);
					break;

				case  17:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Quadro RF bloccato                                     ");
					objStreamWriter.WriteLine(str);
					break;

				case  18:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Quadro RG bloccato                                     ");
					objStreamWriter.WriteLine(str);
					break;

				case  19:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Quadro IRAP bloccato                                   ");
					objStreamWriter.WriteLine(str);
					break;

				case  20:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Quadro RE bloccato                                     ");
					objStreamWriter.WriteLine(str);
					break;

				case  21:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Dati gia' recuperati da Calcolo Imposte                ");
					objStreamWriter.WriteLine(str);
					break;
				
				case  22:
                    // The message is built from the field name, then padded and cut to exactly 55
                    // characters. For example, the field name "Imposta" yields "Campo 'Imposta'
                    // negativo.'" followed by spaces, and very long names are truncated.
                    string strMessage = ("Campo '" + strValue.Trim() + "' negativo.'").PadRight(55);

					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", RALNELIA.Framework.CS.Base.Serv_Utility.StringExtensions.Left(strMessage, 55));
					objStreamWriter.WriteLine(str);
					break;

				case  23:
					str = string.Format("| {0} |{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}|{9}|", strWDich, strData_INI_ES, strDATA_FIN_ES, TipoDic, Dich, strCodFis, strSocEnte2, strQuadro, " ", "Quadro RS bloccato                                     ");
					objStreamWriter.WriteLine(str);
					break;

			}

		}

        /// <summary>
        /// Logging runs only when _bolAccessoJaltevia is set. If the file cannot be opened, the
        /// line is dropped with no error.
        /// </summary>
        public void PrintLog_Jaltevia(string sLine)
        {
            if (!_bolAccessoJaltevia) return;

            if (!_OpenLogFile_Jaltevia()) return;
            // Each line carries the Tentativo counter in brackets, the current date and time, and
            // a fixed tag before the text.
            _swFileLogJaltevia.WriteLine("[" + Tentativo.ToString() + "] " + System.DateTime.Now.ToString() + " - [7602023] - " + sLine);
            // Flushing after every line keeps the file current even if CloseLog_Jaltevia is never
            // called.
            _swFileLogJaltevia.Flush();
        }
        public void CloseLog_Jaltevia()
        {
            // Setting the writer to null lets a later PrintLog_Jaltevia reopen the file.
            if (!_bolAccessoJaltevia) return;
            // The null check makes a repeated close, or a close before any log line, a no-op.
            if (_swFileLogJaltevia != null)
            {
                _swFileLogJaltevia.Close();
                _swFileLogJaltevia = null;
            }
        }
        /// <summary>
        /// Returns true at once if the writer is already open. Otherwise it builds the folder path,
        /// creates the folder if needed and opens the per-user file.
        /// </summary>
        private bool _OpenLogFile_Jaltevia()
        {
          
            if (_swFileLogJaltevia != null) return true;
            bool retVal = false;
            try
            {
            
                // The folder sits under the program's archive drive and is created on first use.
                string pathImport = _objProgram.ArchiveDrive + "\\EVOL-STD\\IMPORT_JALTEVIA\\";
                if (!System.IO.Directory.Exists(pathImport)) System.IO.Directory.CreateDirectory(pathImport);
                // There is one file per user, with the number padded to three digits, so user 7
                // writes to ImportJaltevia_007.Log.
                string fileName = pathImport + "ImportJaltevia_" + Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.User.Number.ToString().PadLeft(3, '0') + ".Log";
                // Opened in append mode with the system default encoding, so earlier sessions'
                // lines are kept.
                _swFileLogJaltevia = new StreamWriter(fileName, true, System.Text.Encoding.Default);
                retVal = true;
            }
            catch (Exception)
            {
            }
            // Any exception leaves the writer null and returns false, so the next
            // PrintLog_Jaltevia call tries to open the file again.
            return retVal;
        }
    }
}
