/*
 * Writes the opening of an XBRL instance document line by line through ScriviRigoSw, choosing
 * namespace prefixes and the schema file from TipoBilancio and DataTassonomia. IntestaBxrl emits
 * the declaration, the root start tag, four reporting contexts for the current and previous year,
 * the units and the company registry facts taken from AziendaCorrente and AttivitaCorrente.
 * finexbrl writes only the closing root tag, so IntestaBxrl must run first, then the statement
 * facts, and finexbrl last on the same output.
 */
using BilancioCEE.Model;
using System.ComponentModel;
using System.Linq;
using System.Windows;

using Libreria.GestioneTabelle;
using Libreria;
using CE = BilancioCEE.Model;

namespace BilancioCEE.VVModel
{
	public partial class BilancioCEEVVM:INotifyPropertyChanged
	{
		#region Proprietà + aggiornamento VM

		/// <summary>
		/// Writes the XBRL header: XML declaration, root element with bridator namespaces, schema
		/// reference, the four contexts, the units and the registry facts. The root element is left
		/// open; finexbrl must be called after the statement facts to close it.
		/// </summary>
		private void IntestaBxrl()
		{
			// Suffix shared by the namespace prefix, the schema file name and the scenario
			// element: "CEE" gives "ese", "MICRO" gives "micr", and any other value, null
			// included, keeps "abb". For example "MICRO" yields the prefix itcc-ci-micr and the
			// schema itcc-ci-micr-<DataTassonomia>.xsd.
			string tiposbilancio = "abb";
			if (TipoBilancio == "CEE")
				tiposbilancio = "ese";
			if (TipoBilancio == "MICRO")
				tiposbilancio = "micr";



			// Stays empty when the company has no legal form code or no entry in
			// ListaFormaGiuridica has that Id; a code that is not numeric makes Convert.ToInt32
			// throw before the lookup runs.
			string FormaGiuridica = string.Empty;
			if (!string.IsNullOrEmpty(AziendaCorrente.FormaGiuridica) && ListaFormaGiuridica.FirstOrDefault(x => x.Id == Convert.ToInt32(AziendaCorrente.FormaGiuridica))!=null)
				FormaGiuridica = ListaFormaGiuridica.First(x => x.Id == Convert.ToInt32(AziendaCorrente.FormaGiuridica)).Descrizione;


			string riga = string.Empty;

			// The XML declaration has to be the very first line written, so nothing may be sent to
			// the writer before this method.
			riga = "<?xml version=" + Quote + "1.0" + Quote + " encoding=" + Quote + "UTF-8" + Quote + "?>";
			ScriviRigoSw(riga);
			// Generator comment carrying the program release, trimmed of surrounding spaces.
			riga = "<!--XBRLCOMPILER;COMPNAME=ZENRELOR informatica srl;COMPCODE=00000000000;TOOL=GAE suite;VER=" + InfoGlobali.ReleaseProgramma.Trim() + " -->";
			ScriviRigoSw(riga);
			riga = "<xbrl";
			ScriviRigoSw(riga);
			riga = "        xmlns=" + Quote + "http://www.xbrl.org/2003/instance" + Quote;
			ScriviRigoSw(riga);
			riga = "        xmlns:link=" + Quote + "http://www.xbrl.org/2003/linkbase" + Quote;
			ScriviRigoSw(riga);
			riga = "        xmlns:xlink=" + Quote + "http://www.w3.org/1999/xlink" + Quote;
			ScriviRigoSw(riga);
			// The common namespace and the schema-specific namespace must carry the same taxonomy
			// date as the schemaRef below, or the instance will not match bridator schema.
			riga = "        xmlns:itcc-ci=" + Quote + "http://www.infocamere.it/itnn/fr/itcc/ci/"+ DataTassonomia + Quote;
			ScriviRigoSw(riga);
			riga = "        xmlns:itcc-ci-"+ tiposbilancio + "=" + Quote + "http://www.infocamere.it/itnn/fr/itcc/ci/" + tiposbilancio + "/" + DataTassonomia + Quote;
			ScriviRigoSw(riga);
			riga = "        xmlns:iso4217=" + Quote + "http://www.xbrl.org/2003/iso4217" + Quote;
			ScriviRigoSw(riga);
			// The xbrli prefix points at the same namespace as the default one; this line closes
			// the root start tag, while the element itself stays open until finexbrl.
			riga = "        xmlns:xbrli=" + Quote + "http://www.xbrl.org/2003/instance" + Quote + ">";
			ScriviRigoSw(riga);
            riga = "";
            ScriviRigoSw(riga);
			
			riga = "        <link:schemaRef";
			ScriviRigoSw(riga);
			riga = "           xlink:type=" + Quote + "simple" + Quote;
			ScriviRigoSw(riga);
			riga = "           xlink:arcrole=" + Quote + "http://www.w3.org/1999/xlink/properties/linkbase" + Quote;
			ScriviRigoSw(riga);
			// Schema file name built from the same suffix and taxonomy date as the namespaces
			// above, so all three must stay in step.
			riga = "           xlink:href=" + Quote + "itcc-ci-"+ tiposbilancio+ "-" + DataTassonomia + ".xsd" + Quote + "/>";
			ScriviRigoSw(riga);
			riga = "";
			ScriviRigoSw(riga);

			// primo contesto 
			riga = "        <context id=" + Quote + "p_prec" + Quote + ">";
			ScriviRigoSw(riga);
			riga = "           <entity> ";
			ScriviRigoSw(riga);
			// Every context identifies the company by its trimmed VAT number; the same value is
			// repeated in all four contexts and again as a registry fact.
			riga = "              <identifier scheme=" + Quote + "http://www.infocamere.it" + Quote + ">"+ AziendaCorrente.Anagrafica.PartitaIva.Trim() + "</identifier>";
			ScriviRigoSw(riga);
			riga = "           </entity>";
			ScriviRigoSw(riga);
			riga = "           <period> ";
			ScriviRigoSw(riga);
			// p_ contexts are instants at year end, e_ contexts are durations over the calendar
			// year; prec uses Esercizio minus one. With Esercizio 2023 this gives p_prec
			// 2022-12-31, e_prec 2022-01-01 to 2022-12-31, p_att 2023-12-31 and e_att 2023-01-01
			// to 2023-12-31; "0000" pads the year to four digits.
			riga = "              <instant>"+ (Esercizio - 1).ToString("0000") +"-12-31</instant>";
			ScriviRigoSw(riga);
			riga = "           </period>";
			ScriviRigoSw(riga);
			riga = "           <scenario> ";
			ScriviRigoSw(riga);
			// Each context carries the same scenario value, written under the balance-type prefix
			// chosen at the start.
			riga = "              <itcc-ci-" + tiposbilancio + ":scen>Depositato</itcc-ci-" + tiposbilancio + ":scen> ";
			ScriviRigoSw(riga);
			riga = "           </scenario>";
			ScriviRigoSw(riga);
			riga = "        </context>";
			ScriviRigoSw(riga);
			riga = "";
			ScriviRigoSw(riga);

			// secondo contesto 
			riga = "        <context id=" + Quote + "e_prec" + Quote + ">";
			ScriviRigoSw(riga);
			riga = "           <entity> ";
			ScriviRigoSw(riga);
			riga = "              <identifier scheme="+Quote+ "http://www.infocamere.it" + Quote + ">" + AziendaCorrente.Anagrafica.PartitaIva.Trim() + "</identifier>";
			ScriviRigoSw(riga);
			riga = "           </entity>";
			ScriviRigoSw(riga);
			riga = "           <period> ";
			ScriviRigoSw(riga);
			riga = "              <startDate>"+ (Esercizio - 1).ToString("0000") + "-01-01</startDate>";
			ScriviRigoSw(riga);
			riga = "              <endDate>" + (Esercizio - 1).ToString("0000") + "-12-31</endDate>";
			ScriviRigoSw(riga);
			riga = "           </period>";
			ScriviRigoSw(riga);

			riga = "           <scenario> ";
			ScriviRigoSw(riga);
			riga = "              <itcc-ci-" + tiposbilancio + ":scen>Depositato</itcc-ci-" + tiposbilancio + ":scen> ";
			ScriviRigoSw(riga);
			riga = "           </scenario>";
			ScriviRigoSw(riga);
			riga = "        </context> ";
			ScriviRigoSw(riga);
			riga = "";
			ScriviRigoSw(riga);

			// terzo contesto 
			riga = "        <context id=" + Quote + "p_att" + Quote + ">";
			ScriviRigoSw(riga);
			riga = "           <entity> ";
			ScriviRigoSw(riga);
			riga = "              <identifier scheme=" + Quote + "http://www.infocamere.it" + Quote + ">" + AziendaCorrente.Anagrafica.PartitaIva.Trim() + "</identifier>";
			ScriviRigoSw(riga);
			riga = "           </entity>";
			ScriviRigoSw(riga);
			riga = "           <period> ";
			ScriviRigoSw(riga);
			riga = "              <instant>" + Esercizio.ToString("0000") + "-12-31</instant>";
			ScriviRigoSw(riga);
			riga = "           </period>";
			ScriviRigoSw(riga);
			riga = "           <scenario> ";
			ScriviRigoSw(riga);
			riga = "              <itcc-ci-" + tiposbilancio + ":scen>Depositato</itcc-ci-" + tiposbilancio + ":scen> ";
			ScriviRigoSw(riga);
			riga = "           </scenario>";
			ScriviRigoSw(riga);
			riga = "        </context>";
			ScriviRigoSw(riga);
			riga = "";
			ScriviRigoSw(riga);

			
			// quarto contesto 
			riga = "        <context id=" + Quote + "e_att" + Quote + ">";
			ScriviRigoSw(riga);
			riga = "           <entity> ";
			ScriviRigoSw(riga);
			riga = "              <identifier scheme=" + Quote + "http://www.infocamere.it" + Quote + ">" + AziendaCorrente.Anagrafica.PartitaIva.Trim() + "</identifier>";
			ScriviRigoSw(riga);
			riga = "           </entity>";
			ScriviRigoSw(riga);
			riga = "           <period> ";
			ScriviRigoSw(riga);
			riga = "              <startDate>"+ Esercizio.ToString("0000") +"-01-01</startDate>";
			ScriviRigoSw(riga);
			riga = "              <endDate>" + Esercizio.ToString("0000") + "-12-31</endDate>";
			ScriviRigoSw(riga);
			riga = "           </period>";
			ScriviRigoSw(riga);
			riga = "           <scenario> ";
			ScriviRigoSw(riga);
			riga = "              <itcc-ci-" + tiposbilancio + ":scen>Depositato</itcc-ci-" + tiposbilancio + ":scen> ";
			ScriviRigoSw(riga);
			riga = "           </scenario>";
			ScriviRigoSw(riga);
			riga = "        </context>";
			ScriviRigoSw(riga);
			riga = "";
			ScriviRigoSw(riga);

			// Monetary facts refer to the eur unit and share counts to the shares unit through
			// unitRef, so these ids must match the facts written later.
			riga = "        <unit id=" + Quote + "eur" + Quote + "> ";
			ScriviRigoSw(riga);
			riga = "           <measure>iso4217:EUR</measure>";
			ScriviRigoSw(riga);
			riga = "        </unit>";
			ScriviRigoSw(riga);
			riga = "        <unit id=" + Quote + "shares" + Quote + "> ";
			ScriviRigoSw(riga);
			riga = "           <measure>xbrli:shares</measure>";
			ScriviRigoSw(riga);
			riga = "        </unit>";
			ScriviRigoSw(riga);
			riga = "";
			ScriviRigoSw(riga);
			//----distacco-------------

			riga = "  <itcc-ci:DatiAnagraficiDenominazione contextRef=" + Quote + "p_att" + Quote + ">"+ AziendaCorrente.Anagrafica.RagionprineVane+"</itcc-ci:DatiAnagraficiDenominazione>";
			// All registry facts from here on use the current-year instant context p_att; values
			// are concatenated in as they stand.
			ScriviRigoSw(riga);

			// The registered seat is the trimmed legal address and town name joined by a single
			// space.
			riga = "  <itcc-ci:DatiAnagraficiSede contextRef=" + Quote + "p_att" + Quote + ">" + AziendaCorrente.Anagrafica.IndirizzoLegaleCompleto.Trim()+" "+ AziendaCorrente.Anagrafica.DescrizioneComuneLegale.Trim()+ "</itcc-ci:DatiAnagraficiSede>";
			ScriviRigoSw(riga);

			// The share capital fact is omitted entirely when the amount is null or zero.
			if (!Libreria.FunzioniNumeriche.IsNullOrZero(AziendaCorrente.CapitalprineVane))
			{
				riga = "  <itcc-ci:DatiAnagraficiCapitalprineVane contextRef=" + Quote + "p_att" + Quote + " unitRef=" + Quote + "eur" + Quote + " decimals=" + Quote + "2" + Quote + ">"; 
				// Decimal.ToString follows the current culture, so a comma separator is turned
				// into a dot: 10000,50 becomes 10000.50, matching decimals 2.
				riga+=FunzioniNumeriche.ToDecimal(AziendaCorrente.CapitalprineVane).ToString().Trim().Replace(",", ".") + "</itcc-ci:DatiAnagraficiCapitalprineVane>";
				ScriviRigoSw(riga);
			}	

			riga = "  <itcc-ci:DatiAnagraficiCapitalprineVaneInteramenteVersato contextRef=" + Quote + "p_att" + Quote + ">";
			// Only an exact true writes true; false or any other value writes false, so the fact
			// is always present.
			if (AziendaCorrente.CapitalprineVaneVersato == true)
				riga+= "true";
			else
				riga += "false";
			riga += "</itcc-ci:DatiAnagraficiCapitalprineVaneInteramenteVersato>";
			ScriviRigoSw(riga);

			riga = "  <itcc-ci:DatiAnagraficiCodiceCciaa contextRef=" + Quote + "p_att" + Quote + ">" + AziendaCorrente.CameraCommercio.Trim() + "</itcc-ci:DatiAnagraficiCodiceCciaa>";
			ScriviRigoSw(riga);
			
			riga = "  <itcc-ci:DatiAnagraficiPartitaIva contextRef=" + Quote + "p_att" + Quote + ">" + AziendaCorrente.Anagrafica.PartitaIva.Trim() + "</itcc-ci:DatiAnagraficiPartitaIva>";
			ScriviRigoSw(riga);

			riga = "  <itcc-ci:DatiAnagraficiCodiceFiscale contextRef=" + Quote + "p_att" + Quote + ">" + AziendaCorrente.Anagrafica.CodiceFiscale.Trim() + "</itcc-ci:DatiAnagraficiCodiceFiscale>";
			ScriviRigoSw(riga);
			
			riga = "  <itcc-ci:DatiAnagraficiNumeroRea contextRef=" + Quote + "p_att" + Quote + ">" + AziendaCorrente.NumeroIscrizioneRegistro.Trim() + "</itcc-ci:DatiAnagraficiNumeroRea>";
			ScriviRigoSw(riga);

			riga = "  <itcc-ci:DatiAnagraficiFormaGiuridica contextRef=" + Quote + "p_att" + Quote + ">" + FormaGiuridica.Trim() + "</itcc-ci:DatiAnagraficiFormaGiuridica>";
			ScriviRigoSw(riga);

			// The activity code field depends on the year: Esercizio 2023 reads Atecofin2007,
			// while 2024 and later read Atecofin2025.
			if (Esercizio < 2024)
				riga = "  <itcc-ci:DatiAnagraficiSettoreAttivitaPrevalenteAteco contextRef=" + Quote + "p_att" + Quote + ">" + AttivitaCorrente.Atecofin2007.Trim() + "</itcc-ci:DatiAnagraficiSettoreAttivitaPrevalenteAteco>";
			else
				riga = "  <itcc-ci:DatiAnagraficiSettoreAttivitaPrevalenteAteco contextRef=" + Quote + "p_att" + Quote + ">" + AttivitaCorrente.Atecofin2025.Trim() + "</itcc-ci:DatiAnagraficiSettoreAttivitaPrevalenteAteco>";
			ScriviRigoSw(riga);

			// State code 6 is the only value that writes true for liquidation; every other state
			// writes false.
			if (AziendaCorrente.StatoSocieta==6)
			{
				riga = "  <itcc-ci:DatiAnagraficiSocietaLiquidazione contextRef=" + Quote + "p_att" + Quote + ">true</itcc-ci:DatiAnagraficiSocietaLiquidazione>";
				ScriviRigoSw(riga);
			}
			else
			{
				riga = "  <itcc-ci:DatiAnagraficiSocietaLiquidazione contextRef=" + Quote + "p_att" + Quote + ">false</itcc-ci:DatiAnagraficiSocietaLiquidazione>";
				ScriviRigoSw(riga);
			}
			// This test reads the lower-case esercizio field; for years up to 2015 no
			// single-shareholder fact is written, and after 2015 it is written as true or false
			// for every balance type.
			if (esercizio > 2015)
			{
				if (TipoBilancio != "MICRO")
				{
					if (AziendaCorrente.swSocioUnico == true)
					{
						riga = "  <itcc-ci:DatiAnagraficiSocietaSocioUnico contextRef=" + Quote + "p_att" + Quote + ">true</itcc-ci:DatiAnagraficiSocietaSocioUnico>";
						ScriviRigoSw(riga);
					}
					else
					{
						riga = "  <itcc-ci:DatiAnagraficiSocietaSocioUnico contextRef=" + Quote + "p_att" + Quote + ">false</itcc-ci:DatiAnagraficiSocietaSocioUnico>";
						ScriviRigoSw(riga);
					}
				}
				else
				{
					if (AziendaCorrente.swSocioUnico == true)
					{
						riga = "  <itcc-ci:DatiAnagraficiSocietaSocioUnico contextRef=" + Quote + "p_att" + Quote + ">true</itcc-ci:DatiAnagraficiSocietaSocioUnico>";
						ScriviRigoSw(riga);
					}
					else
					{
						riga = "  <itcc-ci:DatiAnagraficiSocietaSocioUnico contextRef=" + Quote + "p_att" + Quote + ">false</itcc-ci:DatiAnagraficiSocietaSocioUnico>";
						ScriviRigoSw(riga);
					}
				}
			}

			// A null or empty controlling entity name writes only the false flag; otherwise the
			// true flag is followed by the trimmed name of that entity.
			if (string.IsNullOrEmpty(AziendaCorrente.SocietaAttivitaDirezioneCoordinamento))
			{
				riga = "  <itcc-ci:DatiAnagraficiSocietaSottopostaAltruiAttivitaDirezioneCoordinamento ";
				riga += "contextRef=" + Quote + "p_att" + Quote + ">false</itcc-ci:DatiAnagraficiSocietaSottopostaAltruiAttivitaDirezioneCoordinamento> ";
				ScriviRigoSw(riga);
			}
			else
			{
				riga = "  <itcc-ci:DatiAnagraficiSocietaSottopostaAltruiAttivitaDirezioneCoordinamento ";
				riga += "contextRef=" + Quote + "p_att" + Quote + ">true</itcc-ci:DatiAnagraficiSocietaSottopostaAltruiAttivitaDirezioneCoordinamento> ";
				ScriviRigoSw(riga);
				riga = "  <itcc-ci:DatiAnagraficiDenominazioneSocietaEnteEsercitaAttivitaDirezioneCoordinamento contextRef=" + Quote + "p_att" + Quote + ">"+ AziendaCorrente.SocietaAttivitaDirezioneCoordinamento.Trim();
				riga += "</itcc-ci:DatiAnagraficiDenominazioneSocietaEnteEsercitaAttivitaDirezioneCoordinamento>";
				ScriviRigoSw(riga);
			}

			// Group membership follows the same pattern: no parent name gives false, a name gives
			// true plus the parent's denomination, and the parent's country is added only when it
			// is filled in.
			if (string.IsNullOrEmpty(AziendaCorrente.CapoGruppoNome))
			{
				riga = "  <itcc-ci:DatiAnagraficiAppartenenzaGruppo contextRef=" + Quote + "p_att" + Quote + ">false</itcc-ci:DatiAnagraficiAppartenenzaGruppo>";
				ScriviRigoSw(riga);
			}
			else
			{
				riga = "  <itcc-ci:DatiAnagraficiAppartenenzaGruppo contextRef=" + Quote + "p_att" + Quote + ">true</itcc-ci:DatiAnagraficiAppartenenzaGruppo>";
				ScriviRigoSw(riga);
				riga = "  <itcc-ci:DatiAnagraficiDenominazioneSocietaCapogruppo contextRef=" + Quote + "p_att" + Quote + ">" + AziendaCorrente.CapoGruppoNome.Trim() + "</itcc-ci:DatiAnagraficiDenominazioneSocietaCapogruppo>";
				ScriviRigoSw(riga);
				if (!string.IsNullOrEmpty(AziendaCorrente.CapoGruppoPaese))
				{
					riga = "  <itcc-ci:DatiAnagraficiPaeseCapogruppo contextRef=" + Quote + "p_att" + Quote + ">" + AziendaCorrente.CapoGruppoPaese.Trim() + "</itcc-ci:DatiAnagraficiPaeseCapogruppo>";
					ScriviRigoSw(riga);
				}
			}
			// The cooperative register number is written only when present and, unlike most other
			// values, is not trimmed.
			if (!string.IsNullOrEmpty(AziendaCorrente.CoopNumeroIscrizione))
			{
				riga = "  <itcc-ci:DatiAnagraficiNumeroIscrizioneAlboCooperative contextRef =" + Quote + "p_att" + Quote + ">" + AziendaCorrente.CoopNumeroIscrizione + "</itcc-ci:DatiAnagraficiNumeroIscrizioneAlboCooperative>";
				ScriviRigoSw(riga);
			}
		}

		/// <summary>
		/// Closes the root element left open by IntestaBxrl; it has to be the last line written,
		/// after all statement facts, or the document is not well-formed XML.
		/// </summary>
		private void finexbrl()
		{
			string chiu = "</xbrl>";
			ScriviRigoSw(chiu);
		}

		#endregion

	}
}
