/*
 * Turns one receipt request into either an on-screen demo receipt or command strings for a fiscal
 * cash register, returning a RispostaRT. After cleaning descriptions, rejecting a lottery code
 * without card payment or a negative total, clearing Scontrino.txt and settling payments and
 * rounding, it switches on TipoRegistratore, then on TipoMovimento. Device branches append lines
 * to the shared ComandiRegistratore list and end with EseguiRT, whose answer is returned; NONE
 * numbers and shows a demo. Static fields are reset each call and shared with helpers, and the
 * request itself is edited along the way.
 */
using Libreria;
using LibreriaModelStampe.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;

namespace LibreriaStampe.RegistratoreCassa
{
	public static partial class Metodi
	{
		/// <summary>
		/// Expects a non-null request whose DataDocumento has a value, since it is cast to DateTime
		/// before any branch runs, and whose items all have a non-null DescrizioneRigo, because the
		/// cleaning loop calls IndexOf on it. ListaArticoli may be null for movements that never
		/// read it, but the display, raw-command, courtesy and sale branches enumerate it or call
		/// First(), which fails on a null or empty list.
		/// </summary>
		public static RispostaRT RegistratoreCassa(LibreriaModelStampe.Model.RegistratoreCassa scontrino)
		{
			// CalcoloArrotondamento's result is divided by this value, so a result of 3 becomes
			// 0.03.
			int divisore = 100;
			int chiusura = 0;
			int numero = 0;
			// Read once; the demo branch prints it as the receipt date and time in "dd/MM/yy
			// HH:mm", while the response date comes from a separate clock read.
			DateTime nomeFile = DateTime.Now;
			// Assigned by the device branches right before EseguiRT, with a writer that opens
			// Scontrino.txt afresh.
			StreamWriter sw = null;

			//Variabili globali
			TipoMovimentoRT = scontrino.TipoMovimento;
			// Copied into static fields where the helper methods of the partial class can read the
			// movement type, total and cash discount without receiving the request.
			TotaleDocumento = scontrino.TotaleDocumento;
			ScontoCassa = scontrino.ScontoCassa;
			// A new list on every call, so commands built for the previous receipt are never sent
			// again.
			ComandiRegistratore = new ObservableCollection<string>();
			// Scratch buffer reused for every command line. The display branches append to it
			// instead of assigning it, which works because nothing on their path has written to it
			// before.
			String RigaScontrino = String.Empty;
			// Double quotes in descriptions are swapped for this single quote, since a double
			// quote would end an XML attribute value in the markup built below.
			String doppioApice = "\"";
			String apice = "'";
			RTMatricola = scontrino.Matricola;
			RispostaRT = new RispostaRT();

			//Ciclo sulle righe per sistemare descrizioni
			if(scontrino.ListaArticoli != null)
			{
				// Items are edited in place, so the cleaned descriptions are what the branches
				// below and the caller afterwards see.
				foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
					if(item.DescrizioneRigo.IndexOf(doppioApice) != -1)
						item.DescrizioneRigo = item.DescrizioneRigo.Replace(doppioApice, apice);
					// Requires the first pipe to be past position 0: "A|B" becomes "AB", but
					// "|A|B" keeps both pipes because IndexOf returns 0. Raw command text (CMD) is
					// never altered by this rule or the two that follow.
					if(item.DescrizioneRigo.IndexOf('|') > 0 && scontrino.TipoMovimento != "CMD") {
						item.DescrizioneRigo = item.DescrizioneRigo.Replace("|", "");
					}
					// The whole description is lower-cased when it contains the word, and each
					// occurrence becomes a space: "TOTALE CAMERA" turns into "  camera".
					if(item.DescrizioneRigo.ToLower().Contains("totale") && scontrino.TipoMovimento != "CMD") {
						item.DescrizioneRigo = item.DescrizioneRigo.ToLower().Replace("totale", " ");
					}
					// The euro sign becomes the letter E; the lower-casing here only affects the
					// test, not the stored text.
					if(item.DescrizioneRigo.ToLower().Contains("€") && scontrino.TipoMovimento != "CMD") {
						item.DescrizioneRigo = item.DescrizioneRigo.Replace("€", "E");
					}
					// For this register type this is the only XML escaping of the descriptions.
					// Bridator branch below writes DescrizioneRigo into the markup as it stands, except
					// for the display message.
					if(scontrino.TipoRegistratore == TipoRegistratoreCassa.EPSON && scontrino.TipoMovimento != "CMD") {
						item.DescrizioneRigo = Varie.CorreggiDescrizioneXml(item.DescrizioneRigo);
						if(scontrino.TipoRegistratore == TipoRegistratoreCassa.EPSON) {
							// Only descriptions longer than four characters are checked, so the
							// Substring of the last four characters can never start before index
							// 0.
							if(item.DescrizioneRigo.Length > 4) {
								if(item.DescrizioneRigo.Substring(item.DescrizioneRigo.Length - 4, 4) == "&gt;")
									item.DescrizioneRigo = item.DescrizioneRigo.Substring(0, item.DescrizioneRigo.Length - 5) + ">";
							}
						}
					}
				}
			}

			//Trap se è definito il codice Lotteria senza pagamento con carta
			if(!String.IsNullOrEmpty(scontrino.CodiceLotteria) &&
				((scontrino.ListaIncassi != null && scontrino.ListaIncassi.Count(x => x.TipoIncasso == 4) == 0) || scontrino.ListaIncassi == null)) {
				// Reached when a lottery code is set and either there is no payment list or no
				// payment of type 4 (credit card in the payment table further down); the method
				// returns before any file or device is touched. Example: a code with one cash
				// payment of 20.00 gives this error.
				RispostaRT.Risposta = "Errore - Presenza di codice LOTTERIA e pagamento errato";
				return RispostaRT;
			}

			//Trap per presenza Totale documento negativo
			if(scontrino.TotaleDocumento < 0) {
				// A zero total passes; only a negative one stops the method, again before the
				// working file is touched.
				RispostaRT.Risposta = "Errore - Totale documento negativo";
				return RispostaRT;
			}

			//Casella scontrino
			string nomeRT = string.Empty;
			// In debug mode the folder is resolved from the debug path settings, otherwise from
			// the Eseguibili folder under the current directory; either folder is created when
			// missing.
			if(InfoGlobali.ModalitaDebug)
				nomeRT = Environment.CurrentDirectory.ToString() + InfoGlobali.PathDebug + @"..\RegistratoriCassaRT\bin\debug" + InfoGlobali.Framework;
			else
				nomeRT = Environment.CurrentDirectory.ToString() + "\\Eseguibili\\RegistratoriCassaRT";
			if(!Directory.Exists(nomeRT))
				Directory.CreateDirectory(nomeRT);
			// Any file left by an earlier call is removed up front, so it is gone even when the
			// chosen branch writes nothing.
			nomeRT = nomeRT + "\\Scontrino.txt";
			if(File.Exists(nomeRT))
				File.Delete(nomeRT);

			//Verifica incassi
			swSoloContanti = true;
			// swSingolo decides between one summary cash line and one line per payment. It is true
			// only when every payment is cash and there is at most one: [cash] gives true, [cash,
			// cash] gives false (2 is not <= 1), [card] gives false (0 cash out of 1).
			// swSoloContanti, set just above, is cleared as soon as any payment is not type 1.
			bool swSingolo = false;
			int contanti = 0;
			if(scontrino.ListaIncassi != null && scontrino.ListaIncassi.Count() != 0) {
				contanti = scontrino.ListaIncassi.Count(x => x.TipoIncasso == 1);
				if(contanti != scontrino.ListaIncassi.Count())
					swSoloContanti = false;
				if(contanti <= 1 && scontrino.ListaIncassi.Count() == contanti)
					swSingolo = true;
			}
			else {
				// A missing or empty payment list is treated as a single cash payment of the whole
				// amount.
				swSingolo = true;
			}

			//Verifica arrotondamento
			Arrotondamento = CalcoloArrotondamento();
			Arrotondamento = Arrotondamento / divisore;
			// The rounding survives only when it exists, a cash discount is present and the
			// request asks for rounding; in every other case it is set to null and no rounding
			// line is printed or subtracted.
			if(Arrotondamento != null && scontrino.ScontoCassa != 0 && scontrino.swArrotondamento == true) {
				// Cents above the last multiple of five. With ScontoCassa 1.03: 103 % 5 = 3, and 3
				// / 100 = 0.03. If that equals the rounding, the rounding is taken out of
				// ScontoCassa (1.03 becomes 1.00) and printed on bridator own line. With 1.02 the test
				// gives 0.02 and ScontoCassa is left whole, but the rounding is still kept.
				decimal test = ((scontrino.ScontoCassa * 100) % 5) / 100;
				if(test == Arrotondamento)
					scontrino.ScontoCassa = scontrino.ScontoCassa - (decimal)Arrotondamento;
			}
			else
				Arrotondamento = null;

			//Attivazione RT
			if(!InfoGlobali.ModalitaDebug && scontrino.DataDocumento >= new DateTime(2022, 7, 1)) {
				// Licence check, skipped in debug mode and for documents before a fixed cut-off
				// date. When module 80 is active for the document date, the licensed quantity for
				// that year must be at least the number of registers; when it is not active, any
				// real register type is refused.
				if(Varie.controlloattivazionemodulo(80, (DateTime)scontrino.DataDocumento) == true) {
					int qta = Varie.LeggiQuantitaModulo(80, ((DateTime)scontrino.DataDocumento).Year);
					// Example: a licensed quantity of 2 with 3 registers counted by
					// Stampante.NumeroRT() gives the error.
					if(qta < Stampante.NumeroRT()) {
						RispostaRT.Risposta = "Errore - ATTENZIONE!!!! Numero di RT superiore all attivazione";
						scontrino.TipoRegistratore = TipoRegistratoreCassa.NONE;
					}
				}
				else {
					// Both failures switch the request to NONE, so the demo branch below handles
					// it instead of a device; in this not-activated case a request already on NONE
					// gets no message.
					if(scontrino.TipoRegistratore != TipoRegistratoreCassa.NONE) {
						RispostaRT.Risposta = "Errore - ATTENZIONE!!!! Manca attivazione modulo RT";
						scontrino.TipoRegistratore = TipoRegistratoreCassa.NONE;
					}
				}
			}

			//Creo il Registratore telematico
			RegistratoreTelematico = new RT();
			RegistratoreTelematico.RTTipo = scontrino.TipoRegistratore.ToString();
			RegistratoreTelematico.RTModello = scontrino.ModelloRT;
			// A missing or zero copy count becomes 1 and is written back to the request as well.
			if(FunzioniNumeriche.IsNullOrZero(scontrino.NumeroCopie))
				scontrino.NumeroCopie = 1;
			RegistratoreTelematico.RTNumeroCopie = scontrino.NumeroCopie;
			RegistratoreTelematico.RTMatricola = scontrino.Matricola;
			RegistratoreTelematico.RTswPausaCopiaInterna = scontrino.RTswPausaCopiaInterna;
			RegistratoreTelematico.swPDF = scontrino.swPdf;
			RegistratoreTelematico.swCopiaCortesia = scontrino.swCopiaCortesia;
			RegistratoreTelematico.Lotteria = scontrino.CodiceLotteria;
			// Only the network register types get an address, and the port is set only when
			// non-zero, as text; the UDP type gets no address here and falls back to the model
			// name "UDP" when none is given.
			switch(scontrino.TipoRegistratore) {
				case TipoRegistratoreCassa.BRT:
				case TipoRegistratoreCassa.CUSTOM_WS:
				case TipoRegistratoreCassa.EPSON:
				case TipoRegistratoreCassa.RCHNETTIS100:
				case TipoRegistratoreCassa.OLIVETTICD600:
					RegistratoreTelematico.RTIndirizzoIP = scontrino.IndirizzoIP;
					if(scontrino.PortaIndirizzoIP != 0) {
						RegistratoreTelematico.RTPorta = scontrino.PortaIndirizzoIP.ToString();
					}
					break;
				case TipoRegistratoreCassa.UDP:
					if(scontrino.TipoRegistratore == TipoRegistratoreCassa.UDP && string.IsNullOrEmpty(scontrino.ModelloRT))
						RegistratoreTelematico.RTModello = "UDP";
					break;
			}

			RegistratoreTelematico.DataDocumento = (DateTime)scontrino.DataDocumento;
			RegistratoreTelematico.Sezionale = scontrino.Sezionale;


			//Creo lo Scontrino
			string descrizione = string.Empty;
			int reparto = 0;
			string tto = string.Empty;

			// Raised by every device branch except UDP; the demo and UDP paths leave it false.
			swRTCore = false;
			bool conacconto = false;
			switch(scontrino.TipoRegistratore) {
				// Demo path: no device is contacted and EseguiRT is not called. The response is
				// rebuilt with fixed demo identifiers and, for printable movements, a receipt is
				// built with AggiungiRigaScontrino and shown through an ElsatixRepo report over
				// RigheScontrino.
				case TipoRegistratoreCassa.NONE:
					RigheScontrino = new ObservableCollection<Scontrini>();
					RispostaRT = new RispostaRT();
					RispostaRT.Matricola = "RTDEMO";
					RispostaRT.Modello = "DNRRT";
					RispostaRT.swPdf = false;
					// A second clock read, used only for the DataScontrino of the response; the
					// printed time comes from nomeFile.
					DateTime dataora = (DateTime.Now);
					switch(scontrino.TipoMovimento) {
						// These movements return the demo response with only the demo identifiers
						// and show nothing.
						case "RG":
						case "A":
						case "IC":
						case "R":
						case "D":
						case "RT":
						case "CMD":
						case "PING":
							//Non deve stampare niente
							break;
						case "CG":
							//CHIUSURA
							AggiungiRigaScontrino("HOTEL DEMO", true);
							AggiungiRigaScontrino("Via Dimostrazione 1", true);
							AggiungiRigaScontrino("00001 Località (PV)", true);
							AggiungiRigaScontrino("****************  TEST DEMO  ***************");
							AggiungiRigaScontrino("");
							AggiungiRigaScontrino("DOCUMENTO DI CHIUSURA", true);
							// The closing counter is read twice with the same key; the printed
							// number is the first result, and the second call differs only in its
							// last argument being true.
							chiusura = Varie.GetNumerazione("DNRRTC", 0, 0, 0, 0, "", false);
							AggiungiRigaScontrino("N. " + chiusura.ToString("0000"), true);
							numero = Varie.GetNumerazione("DNRRTC", 0, 0, 0, 0, "", true);
							AggiungiRigaScontrino(nomeFile.ToString("dd/MM/yy HH:mm"));
							AggiungiRigaScontrino("RT DEMO", true);
							ElsatixRepo fDemo = new ElsatixRepo("LibreriaStampe", RigheScontrino, "RegistratoreCassa.Scontrino.rdlc");
							fDemo.Show();
							break;
						case "AN":
							AggiungiRigaScontrino("HOTEL DEMO", true);
							AggiungiRigaScontrino("Via Dimostrazione 1", true);
							AggiungiRigaScontrino("00001 Località (PV)", true);
							AggiungiRigaScontrino("****************  TEST DEMO  ***************");
							AggiungiRigaScontrino("");
							AggiungiRigaScontrino("DOCUMENTO COMMERCIALE", true);
							AggiungiRigaScontrino("emesso per ANNULLAMENTO", true);
							AggiungiRigaScontrino("");
							AggiungiRigaScontrino("Documento di riferimento", true);
							// Reference to the voided document as closing-number, for example "N.
							// 0012-0034", followed by bridator date.
							AggiungiRigaScontrino("N. " + scontrino.ChiusuraScontrino.ToString("0000") + "-" + scontrino.NumeroScontrino.ToString("0000") + " del " +
								scontrino.DataScontrino.ToString("dd/MM/yy"), true);
							// The closing number comes from the "DNRRTC" counter and the receipt
							// number from "DNRRTN" keyed by that closing number; both are printed
							// and returned as four digits, so 12 and 34 print as "DOC.0012-0034".
							chiusura = Varie.GetNumerazione("DNRRTC", 0, 0, 0, 0, "", false);
							numero = Varie.GetNumerazione("DNRRTN", 0, 0, 0, chiusura, "", true);
							RispostaRT.NrChiusura = chiusura.ToString("0000");
							RispostaRT.NrScontrino = numero.ToString("0000");
							// Built field by field as "yyyy-MM-ddTHH:mm:ss", independent of the
							// current culture.
							RispostaRT.DataScontrino = dataora.Year.ToString("0000") + "-" + dataora.Month.ToString("00") + "-" + dataora.Day.ToString("00") + "T";
							RispostaRT.DataScontrino = RispostaRT.DataScontrino + dataora.Hour.ToString("00") + ":" + dataora.Minute.ToString("00") + ":" + dataora.Second.ToString("00");
							AggiungiRigaScontrino(nomeFile.ToString("dd/MM/yy HH:mm") + "                 DOC."
								+ chiusura.ToString("0000") + "-" + numero.ToString("0000"));
							AggiungiRigaScontrino("RT DEMO", true);
							ElsatixRepo fDemo1 = new ElsatixRepo("LibreriaStampe", RigheScontrino, "RegistratoreCassa.Scontrino.rdlc");
							fDemo1.Show();
							break;
						case "CC":
							descrizione = string.Empty;
							AggiungiRigaScontrino("HOTEL DEMO", true);
							AggiungiRigaScontrino("Via Dimostrazione 1", true);
							AggiungiRigaScontrino("00001 Località (PV)", true);
							AggiungiRigaScontrino("****************  TEST DEMO  ***************");
							AggiungiRigaScontrino("");
							AggiungiRigaScontrino("DOCUMENTO COMMERCIALE", true);
							AggiungiRigaScontrino("SCONTRINO DI CORTESIA", true);
							AggiungiRigaScontrino("");
							AggiungiRigaScontrino("DESCRIZIONE");

							// Wraps each description into 42-character lines: a 100-character text
							// prints as 42, 42 and 16 characters. An empty description prints a
							// single space so the row still shows.
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								descrizione = item.DescrizioneRigo;
								if(!String.IsNullOrEmpty(descrizione)) {
									while(!String.IsNullOrEmpty(descrizione)) {
										string testo = string.Empty;
										if(descrizione.Length <= 42) {
											testo = descrizione;
											descrizione = String.Empty;
										}
										else {
											testo = descrizione.Substring(0, 42);
											descrizione = descrizione.Substring(42);
										}
										AggiungiRigaScontrino(testo);
									}
								}
								else {
									AggiungiRigaScontrino(" ");
								}
							}

							chiusura = Varie.GetNumerazione("DNRRTC", 0, 0, 0, 0, "", false);
							numero = Varie.GetNumerazione("DNRRTN", 0, 0, 0, chiusura, "", true);
							AggiungiRigaScontrino(nomeFile.ToString("dd/MM/yy HH:mm") + "                 DOC."
								+ chiusura.ToString("0000") + "-" + numero.ToString("0000"));
							AggiungiRigaScontrino("RT DEMO", true);
							ElsatixRepo fDemo3 = new ElsatixRepo("LibreriaStampe", RigheScontrino, "RegistratoreCassa.Scontrino.rdlc");
							fDemo3.Show();
							break;
						case "V":
						case "RS":
							descrizione = string.Empty;
							AggiungiRigaScontrino("HOTEL DEMO", true);
							AggiungiRigaScontrino("Via Dimostrazione 1", true);
							AggiungiRigaScontrino("00001 Località (PV)", true);
							AggiungiRigaScontrino("****************  TEST DEMO  ***************");
							AggiungiRigaScontrino("");
							AggiungiRigaScontrino("DOCUMENTO COMMERCIALE", true);
							//Reso
							if(scontrino.TipoMovimento != "RS")
								AggiungiRigaScontrino("di vendita o prestazione", true);
							else {
								AggiungiRigaScontrino("di annullamento " + scontrino.ChiusuraScontrino.ToString("0000") + "-" + scontrino.NumeroScontrino.ToString("0000") + " del " +
									scontrino.DataScontrino.ToShortDateString(), true);
							}
							AggiungiRigaScontrino("");
							// Column heading for the sale rows printed below.
							AggiungiRigaScontrino("DESCRIZIONE                    PREZZO($) IVA");
							decimal totaleScontrino = 0;
							// Sums the signed row amounts by VAT letter; it feeds both the
							// included-VAT calculation and the VAT legend at the bottom.
							Dictionary<string, decimal> diStampa = new Dictionary<string, decimal>();
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								switch(item.TipoRigo) {
									case "C":
										descrizione = item.DescrizioneRigo;
										// Comment rows ("C") are only wrapped into 42-character
										// lines and count toward no total.
										while(!String.IsNullOrEmpty(descrizione)) {
											string testo = string.Empty;
											if(descrizione.Length <= 42) {
												testo = descrizione;
												descrizione = String.Empty;
											}
											else {
												testo = descrizione.Substring(0, 42);
												descrizione = descrizione.Substring(42);
											}
											AggiungiRigaScontrino(testo);
										}
										break;
									default:
										// A zero quantity is taken as 1 and written back to the
										// item.
										if(item.Quantita == 0)
											item.Quantita = 1;
										// The "qty x price" line is printed when the request asks
										// for quantities, or for licence "641" on sezionale 3 when
										// more than one unit is sold.
										if((InfoGlobali.LicenzaUso == "641" && item.Quantita > 1 && scontrino.Sezionale == 3) ||
											scontrino.swStampaQuantita == true)
											AggiungiRigaScontrino(item.Quantita.ToString().Trim() + " x " + item.PrezzoUnitario.ToString().Trim());

										//Descrizione
										descrizione = item.DescrizioneRigo;
										// The priced line carries at most the first 21 characters,
										// trimmed; the rest follows in 21-character lines after
										// it. Example: a 50-character description gives a priced
										// line of 21 and continuation lines of 21 and 8.
										if(item.DescrizioneRigo.Length > 21)
											descrizione = item.DescrizioneRigo.Substring(0, 21);
										descrizione = descrizione.Trim();
										// The letter from PrendiCodiceIva is both printed on the
										// row and used as the key of the VAT map.
										string codiceIva = PrendiCodiceIva(item.RepartoIva);
										AggiungiRigaScontrino(descrizione, item.Totale, codiceIva);

										//Totale
										decimal totRiga = item.Totale;
										// H and R rows count negative in the total and in the VAT
										// map, although the line itself shows Totale with bridator own
										// sign.
										if(item.TipoRigo == "H" || item.TipoRigo == "R")
											totRiga = totRiga * -1;
										AggiungiIvaScontrino(diStampa, codiceIva, totRiga);
										totaleScontrino = totaleScontrino + totRiga;
										// Continuation lines come after the amount has already
										// been counted, so they carry no value.
										if(item.DescrizioneRigo.Length > 21) {
											descrizione = item.DescrizioneRigo.Substring(21);
											while(!String.IsNullOrEmpty(descrizione)) {
												string testo = string.Empty;
												if(descrizione.Length <= 21) {
													testo = descrizione;
													descrizione = String.Empty;
												}
												else {
													testo = descrizione.Substring(0, 21);
													descrizione = descrizione.Substring(21);
												}
												AggiungiRigaScontrino(testo);
											}
										}
										// Free goods add a second row of -Totale under the same
										// VAT letter. For an ordinary row the two cancel out in
										// the total and in the VAT map, so the item shows its
										// price but adds 0.
										if(item.ScontoMerce == "M") {
											AggiungiRigaScontrino("Sconto merce ", item.Totale * -1, PrendiCodiceIva(item.RepartoIva));
											AggiungiIvaScontrino(diStampa, codiceIva, item.Totale * -1);
											totaleScontrino = totaleScontrino - item.Totale;
										}
										break;
								}
							}
							AggiungiRigaScontrino("TOTALE COMPLESSIVO-->", totaleScontrino);
							//Gestione IVA scorporata
							decimal diCui = 0;
							// Extracts the VAT contained in each gross amount as value minus value
							// / (1 + rate/100). Example: 12.20 under A gives 12.20 / 1.22 = 10.00
							// and VAT 2.20; letters other than A, B and C add nothing.
							foreach(KeyValuePair<string, decimal> testo in diStampa) {
								decimal dIva = 0;
								switch(testo.Key) {
									case "A":
										dIva = 22;
										break;
									case "B":
										dIva = 10;
										break;
									case "C":
										dIva = 4;
										break;
								}

								if(dIva != 0) {
									decimal calcolo = testo.Value / (1 + dIva / 100);
									decimal diIva = testo.Value - calcolo;
									diCui = diCui + diIva;
								}
							}

							// The line is left out when no taxable letter contributed.
							if(diCui != 0)
								AggiungiRigaScontrino("DI CUI IVA", diCui);

							//E' accompagnato da incassi specifici
							if(!swSingolo) {
								// Each payment is printed with its own description, cut to 21
								// characters.
								foreach(RegistratoreCassaIncasso item in scontrino.ListaIncassi) {
									string descInc = item.DescrizioneIncasso;
									if(descInc != null && descInc.Length > 21)
										descInc = item.DescrizioneIncasso.Substring(0, 21);
									AggiungiRigaScontrino(descInc, item.ImportoIncasso);
								}
							}
							else {
								// One summary cash line. Example: total 50.03 with cash discount
								// 1.03 and rounding 0.03 has left ScontoCassa at 1.00, so cash is
								// 50.03 - 1.00 - 0.03 = 49.00; a null rounding subtracts 0.
								decimal ContantiImporto = scontrino.TotaleDocumento - scontrino.ScontoCassa - Convert.ToDecimal(Arrotondamento);
								AggiungiRigaScontrino("CONTANTI", ContantiImporto);
							}
							// Printed only when non-zero; after the rounding step it holds the
							// discount without the rounding part.
							if(scontrino.ScontoCassa != decimal.Zero)
								AggiungiRigaScontrino("Sconto cassa", scontrino.ScontoCassa);

							if(Arrotondamento != null)
								AggiungiRigaScontrino("Sconto a pagare", (decimal)Arrotondamento);

							// Same formula as the summary cash line, so with a single payment both
							// lines show the same amount.
							AggiungiRigaScontrino("Netto a pagare", scontrino.TotaleDocumento - Convert.ToDecimal(Arrotondamento) - scontrino.ScontoCassa);

							AggiungiRigaScontrino("");

							// Legend of the letters actually used; a letter outside this list
							// prints as just "X: ".
							foreach(KeyValuePair<string, decimal> testo in diStampa) {
								RigaScontrino = testo.Key + ": ";
								switch(testo.Key) {
									case "A":
										RigaScontrino = RigaScontrino + "IVA 22,00%";
										break;
									case "B":
										RigaScontrino = RigaScontrino + "IVA 10,00%";
										break;
									case "C":
										RigaScontrino = RigaScontrino + "IVA  4,00%";
										break;
									case "F":
										RigaScontrino = RigaScontrino + "*ES IVA Esente";
										break;
									case "G":
										RigaScontrino = RigaScontrino + "*EE Esclusa";
										break;
									case "H":
										RigaScontrino = RigaScontrino + "*NS Non soggetta IVA";
										break;
									case "I":
										RigaScontrino = RigaScontrino + "*NI Non imponibile";
										break;
									case "J":
										RigaScontrino = RigaScontrino + "*RM Regime del margine";
										break;
									case "K":
										RigaScontrino = RigaScontrino + "*AL Operazione non IVA";
										break;
								}
								AggiungiRigaScontrino(RigaScontrino);

							}
							// Numbering happens only after the whole body has been built.
							chiusura = Varie.GetNumerazione("DNRRTC", 0, 0, 0, 0, "", false);
							numero = Varie.GetNumerazione("DNRRTN", 0, 0, 0, chiusura, "", true);
							RispostaRT.NrChiusura = chiusura.ToString("0000");
							RispostaRT.NrScontrino = numero.ToString("0000");
							RispostaRT.DataScontrino = dataora.Year.ToString("0000") + "-" + dataora.Month.ToString("00") + "-" + dataora.Day.ToString("00") + "T";
							RispostaRT.DataScontrino = RispostaRT.DataScontrino + dataora.Hour.ToString("00") + ":" + dataora.Minute.ToString("00") + ":" + dataora.Second.ToString("00");
							// Only this demo path copies the rounding into the response.
							RispostaRT.Arrotondamento = Arrotondamento;
							AggiungiRigaScontrino(nomeFile.ToString("dd/MM/yy HH:mm") + "                 DOC."
								+ chiusura.ToString("0000") + "-" + numero.ToString("0000"));
							AggiungiRigaScontrino("RT DEMO", true);
							// The rounding block follows the document number and repeats the
							// rounding amount on its own line.
							if(Arrotondamento != null) {
								AggiungiRigaScontrino("ARROTONDAMENTO", true);
								AggiungiRigaScontrino("Arro. DL N.50/2017", (decimal)Arrotondamento);
							}
							// Shows the receipt built above; the method returns right after with
							// no device step.
							ElsatixRepo fDemo2 = new ElsatixRepo("LibreriaStampe", RigheScontrino, "RegistratoreCassa.Scontrino.rdlc");
							fDemo2.Show();
							break;
					}
					break;
				case TipoRegistratoreCassa.BRT:
					// The PDF flag is cleared on the request itself for this register type. Lines
					// are 43 characters wide, or 21 in reduced mode.
					swRTCore = true;
					scontrino.swPdf = false;
					int larghezza = 43;
					if(scontrino.swRidotto == true)
						larghezza = 21;
					switch(scontrino.TipoMovimento) {
						case "CG":
							// Report, drawer and status movements each send one fixed command
							// string, with no data from the request.
							RigaScontrino = "2002";
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "RG":
							RigaScontrino = "2003";
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "A":
							RigaScontrino = "70081";
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "IC":
							// Two fixed commands, sent in this order.
							ComandiRegistratore.Add("6403");
							ComandiRegistratore.Add("6408");
							break;
						case "AN":
							// Annulment reference: the prefix, closing and receipt numbers as four
							// digits each, then day, month and two-digit year of the original
							// receipt. Example: closing 12 and number 34 give "7101A00120034"
							// followed by six date digits.
							RigaScontrino = "7101A";
							RigaScontrino = RigaScontrino + scontrino.ChiusuraScontrino.ToString("0000");
							RigaScontrino = RigaScontrino + scontrino.NumeroScontrino.ToString("0000");
							RigaScontrino = RigaScontrino + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
								scontrino.DataScontrino.Year.ToString("0000").Substring(2, 2);
							ComandiRegistratore.Add(RigaScontrino);
							// An all-zero serial of 10 or 11 digits is blanked on the request, so
							// an empty line is sent in its place; the lottery code follows as a
							// third line only when present.
							if(scontrino.Matricola == "0000000000" || scontrino.Matricola == "00000000000")
								scontrino.Matricola = String.Empty;
							ComandiRegistratore.Add(scontrino.Matricola);
							if(!string.IsNullOrEmpty(scontrino.CodiceLotteria))
								ComandiRegistratore.Add(scontrino.CodiceLotteria);
							break;
						case "R":
							ComandiRegistratore.Add("non implementato");
							break;
						case "D":
							// Display movement: only the first item is used, and First() throws
							// when the list is empty.
							RegistratoreCassaDettaglio itemD = scontrino.ListaArticoli.First();
							RigaScontrino = "7007";
							// The description is fitted to 17 characters minus the amount's length
							// so both share one display row. Example: Totale 12.50 gives "12.50"
							// (5 characters), leaving 12 for the description, which is cut or
							// padded to that size and escaped.
							string testo = itemD.Totale.ToString("####0.00").Trim();
							int dimensione = 17 - testo.Length;
							if(itemD.DescrizioneRigo.Length > dimensione)
								RigaScontrino = RigaScontrino + Varie.CorreggiDescrizioneXml(itemD.DescrizioneRigo.Substring(0, dimensione));
							else
								RigaScontrino = RigaScontrino + Varie.CorreggiDescrizioneXml(FunzioniStringhe.PadRight(itemD.DescrizioneRigo.Trim(), dimensione));
							RigaScontrino = RigaScontrino + "  &#128;" + testo;
							// The second row shows PrezzoUnitario, after "TOTALE - " padded to 19
							// characters minus that amount's length.
							testo = itemD.PrezzoUnitario.ToString("####0.00");
							dimensione = 19 - testo.Length;
							RigaScontrino = RigaScontrino + FunzioniStringhe.PadRight("TOTALE - ", dimensione) + "&#128;" + testo;
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "RT":
							ComandiRegistratore.Add("RT");
							break;
						case "PING":
							ComandiRegistratore.Add("PING");
							break;
						case "CMD":
							// Raw command: the first description is sent untouched, since the
							// cleaning loop skips CMD requests.
							RigaScontrino = scontrino.ListaArticoli.First().DescrizioneRigo;
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "CC":
							// Courtesy receipt: two opening commands, one text line per slice, and
							// "4004" to close.
							ComandiRegistratore.Add("40011");
							ComandiRegistratore.Add("4002");
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								if(!String.IsNullOrEmpty(item.DescrizioneRigo)) {
									// The title is indented by eleven spaces only at full width,
									// and the item is changed in place.
									if(item.DescrizioneRigo == "SCONTRINO DI CORTESIA" && larghezza == 43)
										item.DescrizioneRigo = "           " + item.DescrizioneRigo;
									descrizione = item.DescrizioneRigo;
									while(!String.IsNullOrEmpty(descrizione)) {
										string testoL = string.Empty;
										// Slices are cut at the line width; a text exactly as long
										// as the width goes whole into one slice and leaves
										// nothing behind.
										if(descrizione.Length < larghezza) {
											testoL = descrizione;
											descrizione = String.Empty;
										}
										else {
											testoL = descrizione.Substring(0, larghezza);
											descrizione = descrizione.Substring(larghezza);
										}
										RigaScontrino = "40033";
										// Each line is "40033", the slice length as two digits and
										// the slice: "Camera 101" becomes "4003310Camera 101".
										RigaScontrino = RigaScontrino + testoL.Length.ToString("00") + testoL;
										ComandiRegistratore.Add(RigaScontrino);
									}
								}
								else {
									// An empty description still sends one line holding a single
									// space, with length 01.
									ComandiRegistratore.Add("4003301 ");
								}
							}
							ComandiRegistratore.Add("4004");
							break;
						case "V":
						case "RS":
							descrizione = string.Empty;
							// The width is recomputed with the same rule as at the top of this
							// branch.
							larghezza = 43;
							if(scontrino.swRidotto == true)
								larghezza = 21;
							string accento = string.Empty;
							// A refund opens with a reference line and the serial, built like the
							// annulment; a sale sends the lottery code, when present, before the
							// items.
							if(scontrino.TipoMovimento == "RS") {
								RigaScontrino = "7101R";
								RigaScontrino = RigaScontrino + scontrino.ChiusuraScontrino.ToString("0000");
								RigaScontrino = RigaScontrino + scontrino.NumeroScontrino.ToString("0000");
								RigaScontrino = RigaScontrino + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
									scontrino.DataScontrino.Year.ToString("0000").Substring(2, 2);
								ComandiRegistratore.Add(RigaScontrino);
								if(scontrino.Matricola == "0000000000" || scontrino.Matricola == "00000000000")
									scontrino.Matricola = String.Empty;
								ComandiRegistratore.Add(scontrino.Matricola);
							}
							else {
								if(!string.IsNullOrEmpty(scontrino.CodiceLotteria)) {
									RigaScontrino = "301908" + scontrino.CodiceLotteria;
									ComandiRegistratore.Add(RigaScontrino);
								}
							}
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								switch(item.TipoRigo) {
									case "C":
										descrizione = item.DescrizioneRigo;
										while(!String.IsNullOrEmpty(descrizione)) {
											string testoL = string.Empty;
											if(descrizione.Length < larghezza) {
												testoL = descrizione;
												descrizione = String.Empty;
											}
											else {
												testoL = descrizione.Substring(0, larghezza);
												descrizione = descrizione.Substring(larghezza);
											}
											// Comment rows become text lines in the same
											// slice-and-length format, with prefix "30023".
											RigaScontrino = "30023";
											RigaScontrino = RigaScontrino + testoL.Length.ToString("00") + testoL;
											ComandiRegistratore.Add(RigaScontrino);
										}
										break;
									default:
										if(item.Quantita == 0)
											item.Quantita = 1;

										//Crea riga con l'IVA
										RigaScontrino = "3301";
										reparto = 0;
										// Deposit rows look up an idVat for the register serial
										// and VAT code; when none is found, a zero-value "Acconto"
										// line on the same department is sent first.
										if(item.TipoRigo == "H") {
											reparto = LeggiIdvat(RegistratoreTelematico.RTMatricola, item.CodiceIVA);
											if(reparto == 0) {
												accento = "33011000001000";
												if(item.RepartoIva != 0)
													accento = accento + item.RepartoIva.ToString("000");
												else
													accento = accento + "001";
												accento = accento + "10" + "Acconto : 0000000000";
												ComandiRegistratore.Add(accento);
											}
										}

										// Row-type character: a deposit without idVat uses "F" for
										// service type "B" and "3" otherwise, a deposit with idVat
										// uses "3", a void row "4", anything else "1".
										if(reparto == 0 && item.TipoRigo == "H") {
											if(item.TipoRigo == "H" && item.TipoServizio == "B")
												RigaScontrino = RigaScontrino + "F";
											else if(item.TipoRigo == "H")
												RigaScontrino = RigaScontrino + "3";
										}
										else if(reparto != 0 && item.TipoRigo == "H")
											RigaScontrino = RigaScontrino + "3";
										else if(item.TipoRigo == "R")
											RigaScontrino = RigaScontrino + "4";
										else
											RigaScontrino = RigaScontrino + "1";
										// A fractional quantity keeps its decimals in the field:
										// 1.5 becomes 000001500.
										RigaScontrino = RigaScontrino + (item.Quantita * 1000).ToString("000000000");
										if(item.RepartoIva != 0)
											RigaScontrino = RigaScontrino + item.RepartoIva.ToString("000");
										else
											RigaScontrino = RigaScontrino + "001";

										descrizione = item.DescrizioneRigo;
										if(item.DescrizioneRigo.Length > larghezza)
											descrizione = item.DescrizioneRigo.Substring(0, larghezza);
										descrizione = descrizione.Trim();
										RigaScontrino = RigaScontrino + (descrizione.Length + 1).ToString("00") + descrizione + " ";

										// Void and deposit rows send the absolute row total
										// instead of the unit price, so a Totale of -30.00 becomes
										// 000003000.
										if(item.TipoRigo == "R" || item.TipoRigo == "H")
											RigaScontrino = RigaScontrino + Math.Abs(item.Totale * 100).ToString("000000000");
										else
											RigaScontrino = RigaScontrino + (item.PrezzoUnitario * 100).ToString("000000000");
										// The idVat from the lookup, or "00" when there is none or
										// the row is not a deposit.
										if(reparto != 0)
											RigaScontrino = RigaScontrino + reparto.ToString("00");
										else
											RigaScontrino = RigaScontrino + "00";
										ComandiRegistratore.Add(RigaScontrino);
										// The gift row's line is kept so it can be sent again
										// below with one character changed.
										if(item.TipoRigo == "O")
											tto = RigaScontrino;
										if(item.DescrizioneRigo.Length > larghezza) {
											descrizione = item.DescrizioneRigo.Substring(larghezza);
											while(!String.IsNullOrEmpty(descrizione)) {
												string testoL = string.Empty;
												if(descrizione.Length < larghezza) {
													testoL = descrizione;
													descrizione = String.Empty;
												}
												else {
													testoL = descrizione.Substring(0, larghezza);
													descrizione = descrizione.Substring(larghezza);
												}
												RigaScontrino = "30023";
												RigaScontrino = RigaScontrino + testoL.Length.ToString("00") + testoL;
												ComandiRegistratore.Add(RigaScontrino);
											}
										}
										if(item.ScontoMerce == "M") {
											accento = "33013000000000";
											if(item.RepartoIva != 0)
												accento = accento + item.RepartoIva.ToString("000");
											else
												accento = accento + "001";
											// The length 13 matches "Sconto merce " including its
											// trailing space; the amount is the row total × 100 in
											// nine digits.
											accento = accento + "13" + "Sconto merce ";
											accento = accento + (item.Totale * 100).ToString("000000000");
											accento = accento + "0";
											ComandiRegistratore.Add(accento);
										}
										if(item.TipoRigo == "O") {
											ComandiRegistratore.Add("3002307OMAGGIO");
											// Re-sends the stored line with the character at index
											// 4 replaced, so "33011..." becomes "3301G...", right
											// after a "30023" text line of 7 characters reading
											// OMAGGIO.
											RigaScontrino = tto.Substring(0, 4) + "G" + tto.Substring(5);
											ComandiRegistratore.Add(RigaScontrino);
										}
										break;
								}
							}
							//Codice fiscale
							if(!string.IsNullOrEmpty(scontrino.CodiceFiscale) && scontrino.TipoMovimento == "V") {
								RigaScontrino = "3010B16" + scontrino.CodiceFiscale.TrimEnd();
								ComandiRegistratore.Add(RigaScontrino);
							}
							// Refunds send no cash discount and no payments.
							if(scontrino.TipoMovimento != "RS") {
								if(scontrino.ScontoCassa != decimal.Zero) {
									// "Sconto cassa " is 13 characters, matching the length field;
									// the amount is the discount × 100 in nine digits.
									RigaScontrino = "3007530013Sconto cassa ";
									RigaScontrino = RigaScontrino + (scontrino.ScontoCassa * 100).ToString("000000000");
									ComandiRegistratore.Add(RigaScontrino);
								}
								//Pagamenti
								if(!swSingolo) {
									// The text for each payment is the type name from the table
									// below unless the payment has its own description, cut to 21
									// characters. The prefix depends on the type: 5 and 3 have
									// their own, 4 and 10 share one, and all other types use the
									// same one as cash.
									foreach(RegistratoreCassaIncasso item in scontrino.ListaIncassi) {
										string desinc = "CONTANTI";
										// 1 = Contanti
										// 2 = Assegni
										// 3 = Credito
										// 4 = Carte di credito
										// 5 = Corrispettivi non riscossi
										// 6 = Ticket
										// 7 = Buoni acquisto
										// 8 = Buono omaggio
										// 9 = Caparra precedentemente incassata
										// 10 = Bonifico bancario
										switch(item.TipoIncasso) {
											case 1:
												desinc = "CONTANTI";
												break;
											case 2:
												desinc = "ASSEGNI";
												break;
											case 3:
												desinc = "Credito";
												break;
											case 4:
												desinc = "CARTA DI CREDITO";
												break;
											case 5:
												desinc = "CORR. NON RISCOSSO";
												break;
											case 6:
												desinc = "TICKET";
												break;
											case 7:
												desinc = "BUONI ACQUISTO";
												break;
											case 8:
												desinc = "BUONI OMAGGIO";
												break;
											case 9:
												desinc = "Caparra prec. inc.";
												break;
											case 10:
												desinc = "Bonifico bancario";
												break;
										}
										if(!string.IsNullOrEmpty(item.DescrizioneIncasso))
											desinc = item.DescrizioneIncasso;
										if(desinc.Length > 21)
											desinc = desinc.Substring(0, 21);
										if(item.TipoIncasso == 5)
											RigaScontrino = "30075000";
										else if(item.TipoIncasso == 3)
											RigaScontrino = "3005";
										else if(item.TipoIncasso == 4 || item.TipoIncasso == 10)
											RigaScontrino = "3006";
										else
											RigaScontrino = "3004";
										// Same length-plus-text field as the items, then amount ×
										// 100 in nine digits: CONTANTI with 20.00 gives
										// "300409CONTANTI 000002000".
										RigaScontrino = RigaScontrino + (desinc.Length + 1).ToString("00") + desinc + " ";
										RigaScontrino = RigaScontrino + (item.ImportoIncasso * 100).ToString("000000000");
										ComandiRegistratore.Add(RigaScontrino);
									}
								}
								else {
									// Summary cash line with the same formula as the demo: total
									// minus rounding minus cash discount, in cents.
									decimal ContantiImporto = scontrino.TotaleDocumento;
									ContantiImporto -= Convert.ToDecimal(Arrotondamento);
									ContantiImporto -= scontrino.ScontoCassa;
									RigaScontrino = "300409CONTANTI ";
									RigaScontrino = RigaScontrino + (ContantiImporto * 100).ToString("000000000");
									ComandiRegistratore.Add(RigaScontrino);
								}
							}
							// "3011" closes the body and "3013" ends the receipt; the payment
							// detail, when present, goes between them.
							ComandiRegistratore.Add("3011");
							if(scontrino.TipoMovimento != "RS") {
								// The payment detail block is sent only for sales where some
								// payment is not cash.
								if(scontrino.ListaIncassi != null && scontrino.ListaIncassi.Count() != 0) {
									if(scontrino.ListaIncassi.Count(x => x.TipoIncasso == 1) != scontrino.ListaIncassi.Count()) {
										ComandiRegistratore.Add("3012230  DETTAGLIO FORME DI PAGAMENTO");
										foreach(RegistratoreCassaIncasso item in scontrino.ListaIncassi) {
											testo = item.ImportoIncasso.ToString("####0.00").Trim();
											descrizione = string.Empty;
											if(!string.IsNullOrEmpty(item.DescrizioneIncasso)) {
												// Each detail line fits the description to 31 minus
												// the amount length, then adds a space and the
												// amount: "Carta" with 45.00 becomes 26 padded
												// characters, a space and "45.00", 32 in all, giving
												// "3012132...". A payment without description sends
												// "3012106 45.00".
												dimensione = 31 - testo.Length;
												if(item.DescrizioneIncasso.Length > dimensione)
													descrizione = item.DescrizioneIncasso.Substring(0, dimensione);
												else
													descrizione = FunzioniStringhe.PadRight(item.DescrizioneIncasso, dimensione);
											}
											descrizione = descrizione + " " + testo;
											ComandiRegistratore.Add("30121" + descrizione.Length.ToString("00") + descrizione);
										}
									}
								}
							}
							ComandiRegistratore.Add("3013");
							break;
					}
					// Written only after every command for the movement has been added.
					sw = new StreamWriter(nomeRT);
					RispostaRT = EseguiRT(sw, scontrino, nomeRT);
					break;
				case TipoRegistratoreCassa.CUSTOM_WS:
					swRTCore = true;
					larghezza = 43;
					if(scontrino.swRidotto == true)
						larghezza = 21;
					descrizione = string.Empty;
					tto = string.Empty;
					// Widths follow the previous branch. The header helper runs before the switch,
					// so anything it adds comes ahead of the movement's elements.
					TestataCustomWS();
					switch(scontrino.TipoMovimento) {
						case "CG":
							ComandiRegistratore.Add("<printerFiscalReport>");
							// Licence "792" gets the plain Z report element; every other licence
							// gets printXZReport.
							if(InfoGlobali.LicenzaUso != "792")
								ComandiRegistratore.Add("<printXZReport></printXZReport>");
							else
								ComandiRegistratore.Add("<printZReport></printZReport>");
							ComandiRegistratore.Add("</printerFiscalReport>");
							break;
						case "RG":
							ComandiRegistratore.Add("<printerFiscalReport>");
							ComandiRegistratore.Add("<printXReport></printXReport>");
							ComandiRegistratore.Add("</printerFiscalReport>");
							break;
						case "A":
							ComandiRegistratore.Add("<printerCommand>");
							ComandiRegistratore.Add("<openDrawer></openDrawer>");
							ComandiRegistratore.Add("</printerCommand>");
							break;
						case "IC":
							ComandiRegistratore.Add("<printerCommand>");
							ComandiRegistratore.Add("<directIO command=\"6403\" data=\"\"></directIO>");
							ComandiRegistratore.Add("</printerCommand>");
							ComandiRegistratore.Add("<printerCommand>");
							ComandiRegistratore.Add("<directIO command=\"6408\" data=\"\"></directIO>");
							ComandiRegistratore.Add("</printerCommand>");
							break;
						case "AN":
							ComandiRegistratore.Add("<printerFiscalReceipt>");
							if(scontrino.Matricola == "0000000000" || scontrino.Matricola == "00000000000")
								scontrino.Matricola = String.Empty;
							// Annulment element with the original closing and receipt numbers as
							// four digits and the date as ddMMyy; checkOnly is 1 here, while the
							// refund element below uses 0.
							RigaScontrino = "<beginRtDocAnnulment docRefZ=\"" + scontrino.ChiusuraScontrino.ToString("0000") + "\" docRefNumber=\"" + scontrino.NumeroScontrino.ToString("0000") + "\"";
							RigaScontrino = RigaScontrino + " docDate=\"" + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
								scontrino.DataScontrino.Year.ToString("0000").Substring(2, 2) + "\"";
							RigaScontrino = RigaScontrino + " printPreview=\"0\" fiscalSerial=\"" + scontrino.Matricola + "\" checkOnly=\"1\"/>";
							ComandiRegistratore.Add(RigaScontrino);
							ComandiRegistratore.Add("</printerFiscalReceipt>");
							break;
						case "R":
							ComandiRegistratore.Add("non implementato");
							break;
						case "D":
							RegistratoreCassaDettaglio itemD = scontrino.ListaArticoli.First();
							ComandiRegistratore.Add("<printerCommand>");
							string testo = itemD.Totale.ToString("####0.00").Trim();
							// Same 17-minus-amount fitting as the other display commands; the
							// result goes into the data attribute of displayText.
							int dimensione = 17 - testo.Length;
							if(itemD.DescrizioneRigo.Length > dimensione)
								RigaScontrino = RigaScontrino + Varie.CorreggiDescrizioneXml(itemD.DescrizioneRigo.Substring(0, dimensione));
							else
								RigaScontrino = RigaScontrino + Varie.CorreggiDescrizioneXml(FunzioniStringhe.PadRight(itemD.DescrizioneRigo.Trim(), dimensione));
							RigaScontrino = RigaScontrino + "  &#128;" + testo;
							testo = itemD.PrezzoUnitario.ToString("####0.00");
							dimensione = 19 - testo.Length;
							RigaScontrino = RigaScontrino + FunzioniStringhe.PadRight("TOTALE - ", dimensione) + "&#128;" + testo;
							ComandiRegistratore.Add("<displayText data=\"" + RigaScontrino + "\"/>");
							ComandiRegistratore.Add("</printerCommand>");
							break;
						case "RT":
							ComandiRegistratore.Add("RT");
							break;
						case "PING":
							ComandiRegistratore.Add("PING");
							break;
						case "CMD":
							ComandiRegistratore.Add("<printerCommand>");
							// The raw command is wrapped in printerCommand instead of being sent
							// bare.
							ComandiRegistratore.Add(scontrino.ListaArticoli.First().DescrizioneRigo);
							ComandiRegistratore.Add("</printerCommand>");
							break;
						case "CC":
							// Non-fiscal courtesy print: one printNormal element per line between
							// the begin and end elements.
							ComandiRegistratore.Add("<printerNotFiscal>");
							ComandiRegistratore.Add("<beginNotFiscal></beginNotFiscal>");
							ComandiRegistratore.Add("<printNotFiscalHeader></printNotFiscalHeader>");
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								if(!String.IsNullOrEmpty(item.DescrizioneRigo)) {
									if(item.DescrizioneRigo == "SCONTRINO DI CORTESIA" && larghezza == 43)
										item.DescrizioneRigo = "           " + item.DescrizioneRigo;
									// At reduced width a stay line holding both words is split on
									// '-' into two printed lines using only the first two parts;
									// the text needs at least one '-' for the second part to
									// exist.
									if(item.DescrizioneRigo.Contains("Arrivo") && item.DescrizioneRigo.Contains("Partenza") && larghezza == 21) {
										string[] campi = item.DescrizioneRigo.Split('-');
										RigaScontrino = "<printNormal data=\"" + campi[0].Trim() + "\" font=\"1\"/>";
										ComandiRegistratore.Add(RigaScontrino);
										RigaScontrino = "<printNormal data=\"" + campi[1].Trim() + "\" font=\"1\"/>";
										ComandiRegistratore.Add(RigaScontrino);
									}
									else {
										descrizione = item.DescrizioneRigo;
										while(!String.IsNullOrEmpty(descrizione)) {
											string testoL = string.Empty;
											// Other texts are cut into slices of at most the line
											// width, each in its own printNormal element.
											if(descrizione.Length <= larghezza) {
												testoL = descrizione;
												descrizione = String.Empty;
											}
											else {
												testoL = descrizione.Substring(0, larghezza);
												descrizione = descrizione.Substring(larghezza);
											}
											RigaScontrino = "<printNormal data=\"" + testoL + "\" font=\"1\"/>";
											ComandiRegistratore.Add(RigaScontrino);
										}
									}
								}
								else {
									RigaScontrino = "<printNormal data=\" \" font=\"1\"/>";
									ComandiRegistratore.Add(RigaScontrino);
								}
							}
							ComandiRegistratore.Add("<endNotFiscal></endNotFiscal>");
							ComandiRegistratore.Add("</printerNotFiscal>");
							break;
						// Both PDF movements send the first description as the whole command.
						case "PDF":
							ComandiRegistratore.Add(scontrino.ListaArticoli.First().DescrizioneRigo);
							break;
						case "CPDF":
							ComandiRegistratore.Add(scontrino.ListaArticoli.First().DescrizioneRigo);
							break;
						case "V":
						case "RS":
							ComandiRegistratore.Add("<printerFiscalReceipt>");
							// Sales and refunds here both use printRecItem for item rows; the
							// refund is marked by its opening element instead.
							string tagScontrini = "printRecItem";
							// A refund starts with beginRtDocRefund referencing the original
							// receipt; a sale starts with beginFiscalReceipt, plus
							// dematerializedOn when a PDF is requested.
							if(scontrino.TipoMovimento == "RS") {
								if(scontrino.Matricola == "0000000000" || scontrino.Matricola == "00000000000")
									scontrino.Matricola = String.Empty;
								RigaScontrino = "<beginRtDocRefund docRefZ=\"" + scontrino.ChiusuraScontrino.ToString("0000") + "\" docRefNumber=\"" + scontrino.NumeroScontrino.ToString("0000") + "\"";
								RigaScontrino = RigaScontrino + " docDate=\"" + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
									scontrino.DataScontrino.Year.ToString("0000").Substring(2, 2) + "\"";
								RigaScontrino = RigaScontrino + " printPreview=\"0\" fiscalSerial=\"" + scontrino.Matricola + "\" checkOnly=\"0\"/>";
								ComandiRegistratore.Add(RigaScontrino);
							}
							if(scontrino.TipoMovimento != "RS") {
								//Apertura scontrino
								ComandiRegistratore.Add("<beginFiscalReceipt/>");
								if(scontrino.swPdf)
									ComandiRegistratore.Add("   <dematerializedOn/>");
							}
							// Department of the previous item row, starting at 0. The "Acconto su
							// reparto" placeholder before a deposit or void row is sent only when
							// no idVat is found and the department differs from the previous
							// row's: two deposits on department 2 in a row get one placeholder,
							// and a first deposit on department 0 gets none.
							int repartoOld = 0;
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								switch(item.TipoRigo) {
									case "C":
										string[] campi;
										// Stay lines are split on '-' as in the courtesy print,
										// here at any width.
										if(item.DescrizioneRigo.Contains("Arrivo") && item.DescrizioneRigo.Contains("Partenza")) {
											campi = item.DescrizioneRigo.Split('-');
											RigaScontrino = "<printRecMessage message=\"" + campi[0].Trim() + "\" messageType=\"1\" font=\"1\"/>";
											ComandiRegistratore.Add(RigaScontrino);
											RigaScontrino = "<printRecMessage message=\"" + campi[1].Trim() + "\" messageType=\"1\" font=\"1\"/>";
											ComandiRegistratore.Add(RigaScontrino);
										}
										else {
											descrizione = item.DescrizioneRigo;
											while(!String.IsNullOrEmpty(descrizione)) {
												string testoL = string.Empty;
												if(descrizione.Length <= larghezza) {
													testoL = descrizione;
													descrizione = String.Empty;
												}
												else {
													testoL = descrizione.Substring(0, larghezza);
													descrizione = descrizione.Substring(larghezza);
												}
												// Each slice is trimmed and escaped before it goes
												// into the message attribute.
												RigaScontrino = "<printRecMessage message=\"" + Varie.CorreggiDescrizioneXml(testoL.Trim()) + "\" messageType=\"1\" font=\"1\"/>";
												ComandiRegistratore.Add(RigaScontrino);
											}
										}
										break;
									case "H":
										reparto = LeggiIdvat(RegistratoreTelematico.RTMatricola, item.CodiceIVA);
										if(reparto == 0 && item.RepartoIva != repartoOld) {
											RigaScontrino = "<" + tagScontrini + " description=\"Acconto su reparto\"";
											RigaScontrino = RigaScontrino + " quantity=\"1\" unitPrice=\"0\"";
											if(item.RepartoIva != 0)
												RigaScontrino = RigaScontrino + " department=\"" + item.RepartoIva.ToString("0") + "\"";
											else
												RigaScontrino = RigaScontrino + " department=\"1\"";
											RigaScontrino = RigaScontrino + "/>";
											ComandiRegistratore.Add(RigaScontrino);
										}
										RigaScontrino = "<printRecItemAdjustment description=\"" + Varie.CorreggiDescrizioneXml(item.DescrizioneRigo.Trim()) + "\"";
										// Amount in whole cents, taken as absolute: Totale -30.00
										// gives amount="3000". adjustmentType is 3, and idVat is
										// added only when the lookup found one.
										RigaScontrino = RigaScontrino + " amount=\"" + Math.Abs(item.Totale * 100).ToString("#######0") + "\"";
										if(item.RepartoIva != 0)
											RigaScontrino = RigaScontrino + " department=\"" + item.RepartoIva.ToString("0") + "\"";
										else
											RigaScontrino = RigaScontrino + " department=\"1\"";
										RigaScontrino = RigaScontrino + " adjustmentType=\"3\"";
										if(reparto != 0)
											RigaScontrino = RigaScontrino + " idVat=\"" + reparto.ToString() + "\"";
										RigaScontrino = RigaScontrino + " />";
										ComandiRegistratore.Add(RigaScontrino);
										break;
									case "R":
										reparto = LeggiIdvat(RegistratoreTelematico.RTMatricola, item.CodiceIVA);
										if(item.RepartoIva != repartoOld && reparto == 0) {
											RigaScontrino = "<" + tagScontrini + " description=\"Acconto su reparto\"";
											RigaScontrino = RigaScontrino + " quantity=\"1\" unitPrice=\"0\"";
											if(item.RepartoIva != 0)
												RigaScontrino = RigaScontrino + " department=\"" + item.RepartoIva.ToString("0") + "\"";
											else
												RigaScontrino = RigaScontrino + " department=\"1\"";
											RigaScontrino = RigaScontrino + "/>";
											ComandiRegistratore.Add(RigaScontrino);
										}
										// A void row removes the unit price × 100 as an absolute
										// integer, with quantity 1.
										RigaScontrino = "<printRecItemVoid  description=\"" + Varie.CorreggiDescrizioneXml(item.DescrizioneRigo.Trim()) +
											"\"";
										RigaScontrino = RigaScontrino + " quantity=\"1\" unitPrice=\"" + Math.Abs(item.PrezzoUnitario * 100).ToString("#######0") + "\"";
										if(item.RepartoIva != 0)
											RigaScontrino = RigaScontrino + " department=\"" + item.RepartoIva.ToString("0") + "\"";
										else
											RigaScontrino = RigaScontrino + " department=\"1\"";
										if(reparto != 0)
											RigaScontrino = RigaScontrino + " idVat=\"" + reparto.ToString() + "\"";
										RigaScontrino = RigaScontrino + "/>";
										ComandiRegistratore.Add(RigaScontrino);
										break;
									default:
										if(item.Quantita == 0)
											item.Quantita = 1;
										// The "qty x price" note is printed before the item when
										// requested.
										if(scontrino.swStampaQuantita == true) {
											RigaScontrino = "<printRecMessage message=\"" + (item.Quantita.ToString().Trim() + " x " + item.PrezzoUnitario.ToString().Trim()).Trim() + "\"" +
												" messageType=\"1\" font=\"1\"/>";
											ComandiRegistratore.Add(RigaScontrino);
										}

										//Riga scontrino
										descrizione = item.DescrizioneRigo;
										if(item.DescrizioneRigo.Length > larghezza)
											descrizione = item.DescrizioneRigo.Substring(0, larghezza);
										descrizione = descrizione.Trim();
										RigaScontrino = "<" + tagScontrini + " description=\"" + Varie.CorreggiDescrizioneXml(descrizione.Trim()) + "\"";
										// The item goes out as quantity 1 with the whole row value
										// as price: 2 × 12.50 gives unitPrice="2500". The
										// description is trimmed, escaped and limited to the line
										// width, with the rest following as messages.
										RigaScontrino = RigaScontrino + " quantity=\"1\" unitPrice=\"" + Math.Abs(item.PrezzoUnitario * item.Quantita * 100).ToString("#######0") + "\"";
										if(item.RepartoIva != 0)
											RigaScontrino = RigaScontrino + " department=\"" + item.RepartoIva.ToString("0") + "\"";
										else
											RigaScontrino = RigaScontrino + " department=\"1\"";
										RigaScontrino = RigaScontrino + "/>";
										ComandiRegistratore.Add(RigaScontrino);
										if(item.DescrizioneRigo.Length > larghezza) {
											descrizione = item.DescrizioneRigo.Substring(larghezza);
											while(!String.IsNullOrEmpty(descrizione)) {
												string testoL = string.Empty;
												if(descrizione.Length <= larghezza) {
													testoL = descrizione;
													descrizione = String.Empty;
												}
												else {
													testoL = descrizione.Substring(0, larghezza);
													descrizione = descrizione.Substring(larghezza);
												}
												RigaScontrino = "<printRecMessage message=\"" + Varie.CorreggiDescrizioneXml(testoL.Trim()) + "\"" +
												" messageType=\"1\" font=\"1\"/>";
												ComandiRegistratore.Add(RigaScontrino);
											}
										}
										// Free goods are voided for the same row value straight
										// after the item.
										if(item.ScontoMerce == "M") {
											RigaScontrino = "<printRecItemVoid description=\"Sconto merce\"";
											RigaScontrino = RigaScontrino + " quantity=\"1\" unitPrice=\"" + Math.Abs(item.PrezzoUnitario * item.Quantita * 100).ToString("#######0") + "\"";
											if(item.RepartoIva != 0)
												RigaScontrino = RigaScontrino + " department=\"" + item.RepartoIva.ToString("0") + "\"";
											else
												RigaScontrino = RigaScontrino + " department=\"1\"";
											RigaScontrino = RigaScontrino + "/>";
											ComandiRegistratore.Add(RigaScontrino);
										}
										//GESTIONE TIPO O
										if(item.TipoRigo == "O")
											ComandiRegistratore.Add("<printRecGift></printRecGift>");
										break;
								}
								// Updated after every row, whatever bridator type.
								repartoOld = item.RepartoIva;
							}
							//Sconto cassa
							if(scontrino.ScontoCassa != decimal.Zero) {
								RigaScontrino = "<printRecTotal description=\"Sconto cassa\"";
								// The cash discount is a printRecTotal with paymentType 14, sent
								// for sales and refunds alike and before any payment.
								RigaScontrino = RigaScontrino + " payment=\"" + (scontrino.ScontoCassa * 100).ToString("#######0") + "\" paymentType=\"14\" paymentQty=\"1\"/>";
								ComandiRegistratore.Add(RigaScontrino);
							}
							//Codice fiscale
							if(!string.IsNullOrEmpty(scontrino.CodiceFiscale) && scontrino.TipoMovimento == "V") {
								// The tax code goes only on sales; the lottery code below goes on
								// sales and refunds.
								RigaScontrino = "<directIO command=\"3010\" data=\"B16" + scontrino.CodiceFiscale.TrimEnd() + "\"/>";
								ComandiRegistratore.Add(RigaScontrino);
							}
							if(!string.IsNullOrEmpty(scontrino.CodiceLotteria)) {
								RigaScontrino = "<setLotteryCode code=\"" + scontrino.CodiceLotteria.TrimEnd() + "\"/>";
								ComandiRegistratore.Add(RigaScontrino);
							}
							if(scontrino.TipoMovimento != "RS") {
								//Pagamenti

								if(!swSingolo) {
									foreach(RegistratoreCassaIncasso item in scontrino.ListaIncassi) {
										// Payment type 1 by default, 3 for card and bank transfer
										// (4, 10), 11 for uncollected amounts (5). The amount is
										// in cents: 20.00 becomes payment="2000".
										string tipoPagamento = "1";
										if(item.TipoIncasso == 4 || item.TipoIncasso == 10)
											tipoPagamento = "3";
										if(item.TipoIncasso == 5)
											tipoPagamento = "11";
										RigaScontrino = "<printRecTotal description=\"" + item.DescrizioneIncasso + "\"";
										RigaScontrino = RigaScontrino + " payment=\"" + (item.ImportoIncasso * 100).ToString("#########0") + "\" paymentQty=\"1\"";
										RigaScontrino = RigaScontrino + " paymentType=\"" + tipoPagamento + "\"/>";
										ComandiRegistratore.Add(RigaScontrino);
									}
								}
								else {
									// Single cash payment: total minus rounding minus discount, in
									// cents, so 49.00 becomes payment="4900".
									decimal ContantiImporto = scontrino.TotaleDocumento;
									ContantiImporto -= Convert.ToDecimal(Arrotondamento);
									ContantiImporto -= scontrino.ScontoCassa;
									RigaScontrino = "<printRecTotal description=\"Contanti\" payment=\"";
									RigaScontrino = RigaScontrino + (ContantiImporto * 100).ToString("#########0") + "\"";
									RigaScontrino = RigaScontrino + " paymentType=\"1\" paymentQty=\"1\"/>";
									ComandiRegistratore.Add(RigaScontrino);
								}
							}
							// The receipt closes with the cut element for both sales and refunds.
							ComandiRegistratore.Add("<endFiscalReceiptCut/>");
							ComandiRegistratore.Add("</printerFiscalReceipt>");
							break;
					}
					// EseguiRT receives the path of the working file like the other branches.
					RispostaRT = EseguiRT(sw, scontrino, nomeRT);
					break;
				case TipoRegistratoreCassa.OLIVETTICD600:
					// XML commands wrapped in EcrTickets; AN has no case of its own here and is
					// handled with sales and refunds.
					swRTCore = true;
					switch(scontrino.TipoMovimento) {
						case "CG":
							// The two report movements differ only in REPTYPE and REPNUM.
							ComandiRegistratore.Add("<ExecuteReport>");
							ComandiRegistratore.Add("   <PRINTREP>1</PRINTREP>");
							ComandiRegistratore.Add("   <REPTYPE>1</REPTYPE>");
							ComandiRegistratore.Add("   <REPNUM>10</REPNUM>");
							ComandiRegistratore.Add("</ExecuteReport>");
							break;
						case "RG":
							ComandiRegistratore.Add("<ExecuteReport>");
							ComandiRegistratore.Add("   <PRINTREP>1</PRINTREP>");
							ComandiRegistratore.Add("   <REPTYPE>0</REPTYPE>");
							ComandiRegistratore.Add("   <REPNUM>1</REPNUM>");
							ComandiRegistratore.Add("</ExecuteReport>");
							break;
						case "A":
							ComandiRegistratore.Add("<EcrTickets>");
							ComandiRegistratore.Add("   <CMD>");
							ComandiRegistratore.Add("      <OPENDRAWER>");
							ComandiRegistratore.Add("         <DRAWER>1</DRAWER>");
							ComandiRegistratore.Add("      </OPENDRAWER>");
							ComandiRegistratore.Add("   </CMD>");
							ComandiRegistratore.Add("</EcrTickets>");
							break;
						case "IC":
							ComandiRegistratore.Add("non implementato");
							break;
						case "ANPRT4":
							// ANPRT4 rewrites the request's movement to AN and sends two plain
							// lines, the reference (closing, number, ddMMyyyy with a four-digit
							// year) and the serial, with no XML around them.
							scontrino.TipoMovimento = "AN";
							RigaScontrino = scontrino.ChiusuraScontrino.ToString("0000") + scontrino.NumeroScontrino.ToString("0000");
							RigaScontrino = RigaScontrino + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
								scontrino.DataScontrino.Year.ToString("0000");
							ComandiRegistratore.Add(RigaScontrino);
							if(scontrino.Matricola == "0000000000" || scontrino.Matricola == "00000000000")
								scontrino.Matricola = String.Empty;
							ComandiRegistratore.Add(scontrino.Matricola);
							break;
						case "R":
							ComandiRegistratore.Add("non implementato");
							break;
						case "D":
							RegistratoreCassaDettaglio itemD = scontrino.ListaArticoli.First();
							ComandiRegistratore.Add("<EcrTickets>");
							ComandiRegistratore.Add("   <CMD>");
							ComandiRegistratore.Add("      <SHOWOPERATOR>");
							ComandiRegistratore.Add("         <ROW>1</ROW>");
							ComandiRegistratore.Add("         <MESSAGE>" + Varie.CorreggiDescrizioneXml(itemD.DescrizioneRigo.Trim()) + "</MESSAGE>");
							ComandiRegistratore.Add("      </SHOWOPERATOR>");
							ComandiRegistratore.Add("      <SHOWOPERATOR>");
							ComandiRegistratore.Add("         <ROW>2</ROW>");
							// "#####.00" drops the leading zero, so 0.50 shows as ".50".
							ComandiRegistratore.Add("         <MESSAGE>" + itemD.Totale.ToString("#####.00") + "</MESSAGE>");
							ComandiRegistratore.Add("      </SHOWOPERATOR>");
							ComandiRegistratore.Add("   </CMD>");
							ComandiRegistratore.Add("</EcrTickets>");
							break;
						case "RT":
							ComandiRegistratore.Add("RT");
							break;
						case "PING":
							ComandiRegistratore.Add("PING");
							break;
						case "CMD":
							ComandiRegistratore.Add(scontrino.ListaArticoli.First().DescrizioneRigo);
							break;
						case "CC":
							// Non-fiscal courtesy print between NOFISCALOPEN and NOFISCALCLOSE,
							// one PRINT command per line of at most 24 characters.
							ComandiRegistratore.Add("<EcrTickets>");
							ComandiRegistratore.Add("<CMD>");
							ComandiRegistratore.Add("<NOFISCALOPEN/>");
							ComandiRegistratore.Add("</CMD>");
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								if(!String.IsNullOrEmpty(item.DescrizioneRigo)) {
									// Here the title gets only a two-space indent, at any width.
									if(item.DescrizioneRigo == "SCONTRINO DI CORTESIA")
										item.DescrizioneRigo = "  " + item.DescrizioneRigo;
									if(item.DescrizioneRigo.Contains("Arrivo") && item.DescrizioneRigo.Contains("Partenza")) {
										string[] campi = item.DescrizioneRigo.Split('-');
										ComandiRegistratore.Add("<CMD>");
										ComandiRegistratore.Add("<PRINT>");
										ComandiRegistratore.Add("<MESSAGE>" + campi[0].Trim() + "</MESSAGE>");
										ComandiRegistratore.Add("</PRINT>");
										ComandiRegistratore.Add("</CMD>");
										ComandiRegistratore.Add("<CMD>");
										ComandiRegistratore.Add("<PRINT>");
										ComandiRegistratore.Add("<MESSAGE>" + campi[1].Trim() + "</MESSAGE>");
										ComandiRegistratore.Add("</PRINT>");
										ComandiRegistratore.Add("</CMD>");
									}
									else if(item.DescrizioneRigo.StartsWith("Rif.DOC")) {
										ComandiRegistratore.Add("<CMD>");
										ComandiRegistratore.Add("<PRINT>");
										// Lines starting with "Rif.DOC" print as their first 17
										// characters and the trimmed rest, so they must be at
										// least 17 characters long.
										ComandiRegistratore.Add("<MESSAGE>" + item.DescrizioneRigo.Substring(0, 17) + "</MESSAGE>");
										ComandiRegistratore.Add("</PRINT>");
										ComandiRegistratore.Add("</CMD>");
										ComandiRegistratore.Add("<CMD>");
										ComandiRegistratore.Add("<PRINT>");
										ComandiRegistratore.Add("<MESSAGE>" + item.DescrizioneRigo.Substring(17).Trim() + "</MESSAGE>");
										ComandiRegistratore.Add("</PRINT>");
										ComandiRegistratore.Add("</CMD>");
									}
									else {
										descrizione = item.DescrizioneRigo;
										while(!String.IsNullOrEmpty(descrizione)) {
											string testo = string.Empty;
											if(descrizione.Length <= 24) {
												testo = descrizione;
												descrizione = String.Empty;
											}
											else {
												testo = descrizione.Substring(0, 24);
												descrizione = descrizione.Substring(24);
											}
											ComandiRegistratore.Add("<CMD>");
											ComandiRegistratore.Add("<PRINT>");
											ComandiRegistratore.Add("<MESSAGE>" + testo.Trim() + "</MESSAGE>");
											ComandiRegistratore.Add("</PRINT>");
											ComandiRegistratore.Add("</CMD>");
										}
									}
								}
								else {
									ComandiRegistratore.Add("<CMD>");
									ComandiRegistratore.Add("<PRINT>");
									ComandiRegistratore.Add("<MESSAGE> </MESSAGE>");
									ComandiRegistratore.Add("</PRINT>");
									ComandiRegistratore.Add("</CMD>");
								}
							}
							ComandiRegistratore.Add("<CMD>");
							ComandiRegistratore.Add("<NOFISCALCLOSE/>");
							ComandiRegistratore.Add("</CMD>");
							ComandiRegistratore.Add("</EcrTickets>");
							break;
						case "V":
						case "RS":
						case "AN":
							//Reso o annullo
							if(scontrino.TipoMovimento == "RS" || scontrino.TipoMovimento == "AN") {
								// Annulments and refunds both become RS on the request. The
								// reference and serial go out as two plain lines, then the items
								// are merged by department with AccorpaReparto and zero-price rows
								// are dropped, replacing ListaArticoli on the request.
								scontrino.TipoMovimento = "RS";
								RigaScontrino = scontrino.ChiusuraScontrino.ToString("0000") + scontrino.NumeroScontrino.ToString("0000");
								RigaScontrino = RigaScontrino + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
									scontrino.DataScontrino.Year.ToString("0000");
								ComandiRegistratore.Add(RigaScontrino);
								if(scontrino.Matricola == "0000000000" || scontrino.Matricola == "00000000000")
									scontrino.Matricola = String.Empty;
								ComandiRegistratore.Add(scontrino.Matricola);
								scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>(AccorpaReparto(scontrino.ListaArticoli));
								scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>(scontrino.ListaArticoli.Where(x => x.PrezzoUnitario != 0));
							}
							ComandiRegistratore.Add("<EcrTickets>");
							if(scontrino.TipoMovimento == "RS") {
								ComandiRegistratore.Add("   <CMD>");
								// Return-goods command with DOCNUM as closing and number in eight
								// digits and DOCDATE as ddMMyyyy.
								ComandiRegistratore.Add("      <E_RETGOODS_RT>");
								ComandiRegistratore.Add("         <OPTYPE>1</OPTYPE>");
								ComandiRegistratore.Add("         <DOCNUM>" + scontrino.ChiusuraScontrino.ToString("0000") + scontrino.NumeroScontrino.ToString("0000") + "</DOCNUM>");
								ComandiRegistratore.Add("         <DOCDATE>" + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
									scontrino.DataScontrino.Year.ToString("0000") + "</DOCDATE>");
								ComandiRegistratore.Add("         <SERIES></SERIES>");
								ComandiRegistratore.Add("         <TYPE>1</TYPE>");
								ComandiRegistratore.Add("         <SERIALNUM_RT>" + scontrino.Matricola + "</SERIALNUM_RT>");
								ComandiRegistratore.Add("      </E_RETGOODS_RT>");
								ComandiRegistratore.Add("   </CMD>");
							}
							// Sales open with FISCALOPEN_RT (OPTYPE 1), refunds and annulments
							// with E_TICKETOPEN (OPTYPE 2).
							if(scontrino.TipoMovimento != "RS") {
								ComandiRegistratore.Add("<FISCALOPEN_RT>");
								ComandiRegistratore.Add("<OPTYPE>1</OPTYPE>");
								ComandiRegistratore.Add("</FISCALOPEN_RT>");
							}
							else {
								ComandiRegistratore.Add("<E_TICKETOPEN>");
								ComandiRegistratore.Add("<OPTYPE>2</OPTYPE>");
								ComandiRegistratore.Add("</E_TICKETOPEN>");
							}
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								switch(item.TipoRigo) {
									case "C":
										ComandiRegistratore.Add("<CMD>");
										ComandiRegistratore.Add("<PRINT>");
										ComandiRegistratore.Add("<MESSAGE>" + Varie.CorreggiDescrizioneXml(item.DescrizioneRigo.Trim()) + "</MESSAGE>");
										ComandiRegistratore.Add("</PRINT>");
										ComandiRegistratore.Add("</CMD>");
										break;
									case "H":
										// An H row becomes a zero-amount sale on bridator department
										// followed by an amount discount of Totale.
										ComandiRegistratore.Add("<CMD>");
										ComandiRegistratore.Add("<E_SALE>");
										ComandiRegistratore.Add("<OPTYPE>1</OPTYPE>");
										ComandiRegistratore.Add("<BARCODETYPE></BARCODETYPE>");
										if(item.RepartoIva != 0)
											ComandiRegistratore.Add("<NUMBER>" + item.RepartoIva.ToString("0") + "</NUMBER>");
										else
											ComandiRegistratore.Add("<NUMBER>1</NUMBER>");
										ComandiRegistratore.Add("<LISTPRICE></LISTPRICE>");
										ComandiRegistratore.Add("<SALETYPE></SALETYPE>");
										ComandiRegistratore.Add("<DESCRIPTION>Acconto</DESCRIPTION>");
										ComandiRegistratore.Add("<AMOUNT>0</AMOUNT>");
										ComandiRegistratore.Add("</E_SALE>");
										ComandiRegistratore.Add("</CMD>");
										ComandiRegistratore.Add("<CMD>");
										ComandiRegistratore.Add("<E_DISCOUNT>");
										ComandiRegistratore.Add("<P_TYPE>2</P_TYPE>");
										ComandiRegistratore.Add("<NUMBER>1</NUMBER>");
										ComandiRegistratore.Add("<DESCRIPTION>" + Varie.CorreggiDescrizioneXml(item.DescrizioneRigo) + "</DESCRIPTION>");
										ComandiRegistratore.Add("<AMOUNT>" + item.Totale.ToString("#####0.00") + "</AMOUNT>");
										ComandiRegistratore.Add("</E_DISCOUNT>");
										ComandiRegistratore.Add("</CMD>");
										ComandiRegistratore.Add(RigaScontrino);
										break;
									default:
										if(item.Quantita == 0)
											item.Quantita = 1;
										ComandiRegistratore.Add("<CMD>");
										// Void rows become E_SALE_CANCEL and every other row
										// E_SALE; the closing tag is picked by the same test
										// further down.
										switch(item.TipoRigo) {
											case "R":
												ComandiRegistratore.Add("<E_SALE_CANCEL>");
												ComandiRegistratore.Add("<OPTYPE>1</OPTYPE>");
												ComandiRegistratore.Add("<BARCODETYPE></BARCODETYPE>");
												break;
											default:
												ComandiRegistratore.Add("<E_SALE>");
												ComandiRegistratore.Add("<OPTYPE>1</OPTYPE>");
												ComandiRegistratore.Add("<BARCODETYPE></BARCODETYPE>");
												break;
										}
										if(item.RepartoIva != 0)
											ComandiRegistratore.Add("<NUMBER>" + item.RepartoIva.ToString("0") + "</NUMBER>");
										else
											ComandiRegistratore.Add("<NUMBER>1</NUMBER>");
										ComandiRegistratore.Add("<LISTPRICE></LISTPRICE>");
										ComandiRegistratore.Add("<SALETYPE></SALETYPE>");
										// Cut to 20 characters when longer, otherwise passed
										// through FunzioniStringhe.PadRight with 20, then escaped.
										if(item.DescrizioneRigo.Length > 20)
											ComandiRegistratore.Add("<DESCRIPTION>" + Varie.CorreggiDescrizioneXml(item.DescrizioneRigo.Substring(0, 20)) + "</DESCRIPTION>");
										else
											ComandiRegistratore.Add("<DESCRIPTION>" + Varie.CorreggiDescrizioneXml(FunzioniStringhe.PadRight(item.DescrizioneRigo, 20)) + "</DESCRIPTION>");
										// Normally one unit at the absolute row value; with
										// swStampaQuantita the quantity and the signed unit price
										// go separately. Example: 3 × 4.00 sends AMOUNT 12.00 with
										// QUANTITY_1 1.00, or AMOUNT 4.00 with QUANTITY_1 3.00.
										decimal quantitaRiga = 1;
										decimal importoRiga = Math.Abs(item.PrezzoUnitario * item.Quantita);
										if(scontrino.swStampaQuantita == true) {
											quantitaRiga = item.Quantita;
											importoRiga = item.PrezzoUnitario;
										}
										ComandiRegistratore.Add("<AMOUNT>" + importoRiga.ToString("#####0.00") + "</AMOUNT>");
										ComandiRegistratore.Add("<QUANTITY_1>" + quantitaRiga.ToString("###0.00") + "</QUANTITY_1>");
										switch(item.TipoRigo) {
											case "R":
												ComandiRegistratore.Add("</E_SALE_CANCEL>");
												break;
											default:
												ComandiRegistratore.Add("</E_SALE>");
												break;
										}
										ComandiRegistratore.Add("</CMD>");
										// Row discounts follow the sale: Sconto01 as P_TYPE 1, the
										// amount discount times quantity as P_TYPE 2, and free
										// goods as the full row value as P_TYPE 2.
										if(item.Sconto01 != decimal.Zero) {
											ComandiRegistratore.Add("<CMD>");
											ComandiRegistratore.Add("<E_DISCOUNT>");
											ComandiRegistratore.Add("<P_TYPE>1</P_TYPE>");
											ComandiRegistratore.Add("<NUMBER>1</NUMBER>");
											ComandiRegistratore.Add("<DESCRIPTION>SCONTO</DESCRIPTION>");
											ComandiRegistratore.Add("<AMOUNT>" + item.Sconto01.ToString("#0.00") + "</AMOUNT>");
											ComandiRegistratore.Add("</E_DISCOUNT>");
											ComandiRegistratore.Add("</CMD>");
										}
										if(item.ScontoImporto != decimal.Zero) {
											ComandiRegistratore.Add("<CMD>");
											ComandiRegistratore.Add("<E_DISCOUNT>");
											ComandiRegistratore.Add("<P_TYPE>2</P_TYPE>");
											ComandiRegistratore.Add("<NUMBER>1</NUMBER>");
											ComandiRegistratore.Add("<DESCRIPTION>SCONTO</DESCRIPTION>");
											ComandiRegistratore.Add("<AMOUNT>" + (item.ScontoImporto * item.Quantita).ToString("#####0.00") + "</AMOUNT>");
											ComandiRegistratore.Add("</E_DISCOUNT>");
											ComandiRegistratore.Add("</CMD>");
										}
										if(item.ScontoMerce == "M") {
											ComandiRegistratore.Add("<CMD>");
											ComandiRegistratore.Add("<E_DISCOUNT>");
											ComandiRegistratore.Add("<P_TYPE>2</P_TYPE>");
											ComandiRegistratore.Add("<NUMBER>1</NUMBER>");
											ComandiRegistratore.Add("<DESCRIPTION>SCONTO</DESCRIPTION>");
											ComandiRegistratore.Add("<AMOUNT>" + (item.PrezzoUnitario * item.Quantita).ToString("#####0.00") + "</AMOUNT>");
											ComandiRegistratore.Add("</E_DISCOUNT>");
											ComandiRegistratore.Add("</CMD>");
										}
										// Gift rows add a DISCOUNT of TYPE 3 for the full row
										// value.
										if(item.TipoRigo == "O") {
											ComandiRegistratore.Add("<CMD>");
											ComandiRegistratore.Add("<DISCOUNT>");
											ComandiRegistratore.Add("<AMOUNT>" + (item.PrezzoUnitario * item.Quantita).ToString("#####0.00") + "</AMOUNT>");
											ComandiRegistratore.Add("<DESCRIPTION>SCONTO</DESCRIPTION>");
											ComandiRegistratore.Add("<TYPE>3</TYPE>");
											ComandiRegistratore.Add("</DISCOUNT>");
											ComandiRegistratore.Add("</CMD>");
										}
										break;
								}
							}
							// A document discount is applied after an E_SUBTOTAL with MODE 2.
							if(scontrino.Sconto01 != decimal.Zero) {
								ComandiRegistratore.Add("<CMD>");
								ComandiRegistratore.Add("<E_SUBTOTAL>");
								ComandiRegistratore.Add("<MODE>2</MODE>");
								ComandiRegistratore.Add("</E_SUBTOTAL>");
								ComandiRegistratore.Add("</CMD>");
								ComandiRegistratore.Add("<CMD>");
								ComandiRegistratore.Add("<E_DISCOUNT>");
								ComandiRegistratore.Add("<P_TYPE>1</P_TYPE>");
								ComandiRegistratore.Add("<NUMBER>1</NUMBER>");
								ComandiRegistratore.Add("<DESCRIPTION>SCONTO</DESCRIPTION>");
								ComandiRegistratore.Add("<AMOUNT>" + scontrino.Sconto01.ToString("#0.00") + "</AMOUNT>");
								ComandiRegistratore.Add("</E_DISCOUNT>");
								ComandiRegistratore.Add("</CMD>");
							}
							//Codice fiscale
							if(!string.IsNullOrEmpty(scontrino.CodiceFiscale) && scontrino.TipoMovimento == "V") {
								// Since annulments were rewritten to RS, only sales carry the tax
								// code and the lottery code, both through E_FISCALCODE; the
								// lottery code goes in IDCODE with an empty FISCALCODE.
								ComandiRegistratore.Add("<E_FISCALCODE>");
								ComandiRegistratore.Add("<FISCALCODE>" + scontrino.CodiceFiscale.TrimEnd() + "</FISCALCODE>");
								ComandiRegistratore.Add("<ATTRIBUTE>0</ATTRIBUTE>");
								ComandiRegistratore.Add("</E_FISCALCODE>");
							}
							if(!string.IsNullOrEmpty(scontrino.CodiceLotteria) && scontrino.TipoMovimento == "V") {
								ComandiRegistratore.Add("<E_FISCALCODE>");
								ComandiRegistratore.Add("<FISCALCODE></FISCALCODE>");
								ComandiRegistratore.Add("<ATTRIBUTE>0</ATTRIBUTE>");
								ComandiRegistratore.Add("<IDCODE>" + scontrino.CodiceLotteria.TrimEnd() + "</IDCODE>");
								ComandiRegistratore.Add("</E_FISCALCODE>");
							}
							if(scontrino.TipoMovimento != "RS") {
								// The cash discount is sent as a payment with DESCRIPTION 55,
								// before the real payments.
								if(scontrino.ScontoCassa != decimal.Zero) {
									ComandiRegistratore.Add("<CMD>");
									ComandiRegistratore.Add("<PAYMENT>");
									ComandiRegistratore.Add("<AMOUNT>" + scontrino.ScontoCassa.ToString("#####0.00") + "</AMOUNT>");
									ComandiRegistratore.Add("<DESCRIPTION>55</DESCRIPTION>");
									ComandiRegistratore.Add("</PAYMENT>");
									ComandiRegistratore.Add("</CMD>");
								}
								//Pagamenti
								if(!swSingolo) {
									// Codes by type: cash 11, cheques 21, credit 31, card 41,
									// uncollected 56, tickets 61, vouchers 71, gift vouchers 81;
									// deposits (9) reuse 11, bank transfers (10) reuse 41, and
									// unknown types keep 11.
									foreach(RegistratoreCassaIncasso item in scontrino.ListaIncassi) {
										string codicePagamento = "11";
										switch(item.TipoIncasso) {
											case 1:
												codicePagamento = "11";
												break;
											case 2:
												codicePagamento = "21";
												break;
											case 3:
												codicePagamento = "31";
												break;
											case 4:
												codicePagamento = "41";
												break;
											case 5:
												codicePagamento = "56";
												break;
											case 6:
												codicePagamento = "61";
												break;
											case 7:
												codicePagamento = "71";
												break;
											case 8:
												codicePagamento = "81";
												break;
											case 9:
												codicePagamento = "11";
												break;
											case 10:
												codicePagamento = "41";
												break;
										}
										ComandiRegistratore.Add("<CMD>");
										ComandiRegistratore.Add("<PAYMENT>");
										ComandiRegistratore.Add("<AMOUNT>" + item.ImportoIncasso.ToString("#####0.00") + "</AMOUNT>");
										ComandiRegistratore.Add("<DESCRIPTION>" + codicePagamento + "</DESCRIPTION>");
										ComandiRegistratore.Add("</PAYMENT>");
										ComandiRegistratore.Add("</CMD>");
									}
								}
								else {
									// The single-cash case and refunds both send an empty AMOUNT
									// with code 11.
									ComandiRegistratore.Add("<CMD>");
									ComandiRegistratore.Add("<PAYMENT>");
									ComandiRegistratore.Add("<AMOUNT></AMOUNT>");
									ComandiRegistratore.Add("<DESCRIPTION>11</DESCRIPTION>");
									ComandiRegistratore.Add("</PAYMENT>");
									ComandiRegistratore.Add("</CMD>");
								}
							}
							else {
								ComandiRegistratore.Add("<CMD>");
								ComandiRegistratore.Add("<PAYMENT>");
								ComandiRegistratore.Add("<AMOUNT></AMOUNT>");
								ComandiRegistratore.Add("<DESCRIPTION>11</DESCRIPTION>");
								ComandiRegistratore.Add("</PAYMENT>");
								ComandiRegistratore.Add("</CMD>");
							}
							// Every receipt here ends by closing the fiscal document and opening
							// drawer 1.
							ComandiRegistratore.Add("<CMD>");
							ComandiRegistratore.Add("<FISCALCLOSE/>");
							ComandiRegistratore.Add("</CMD>");
							ComandiRegistratore.Add("<CMD>");
							ComandiRegistratore.Add("<OPENDRAWER>");
							ComandiRegistratore.Add("<DRAWER>1</DRAWER>");
							ComandiRegistratore.Add("</OPENDRAWER>");
							ComandiRegistratore.Add("</CMD>");
							ComandiRegistratore.Add("</EcrTickets>");
							break;
					}
					// Written only after every command for the movement has been added.
					sw = new StreamWriter(nomeRT);
					RispostaRT = EseguiRT(sw, scontrino, nomeRT);
					break;
				case TipoRegistratoreCassa.UDP:
					// Slash-separated text protocol; this branch leaves swRTCore false.
					switch(scontrino.TipoMovimento) {
						case "CG":
							RigaScontrino = "x/7//////";
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "RG":
							RigaScontrino = "x/1//////";
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "A":
							RigaScontrino = "q/1";
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "IC":
							ComandiRegistratore.Add("non implementato");
							break;
						case "AN":
							// Annulment line: "+/1/", the date as ddMMyyyy, then closing and
							// number as four digits, each field closed by '/'; the serial follows
							// as its own line.
							RigaScontrino = "+/1/";
							RigaScontrino = RigaScontrino + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
								scontrino.DataScontrino.Year.ToString("0000") + "/";
							RigaScontrino = RigaScontrino + scontrino.ChiusuraScontrino.ToString("0000") + "/";
							RigaScontrino = RigaScontrino + scontrino.NumeroScontrino.ToString("0000") + "/";
							ComandiRegistratore.Add(RigaScontrino);
							if(scontrino.Matricola == "0000000000" || scontrino.Matricola == "00000000000")
								scontrino.Matricola = String.Empty;
							ComandiRegistratore.Add(scontrino.Matricola);
							break;
						case "R":
							ComandiRegistratore.Add("non implementato");
							break;
						case "D":
							RegistratoreCassaDettaglio itemD = scontrino.ListaArticoli.First();

							// Display rows 1 and 2: the description cut to 16 characters
							// (otherwise trimmed) and the total with "#####.00".
							RigaScontrino = "7/0/1/";
							if(itemD.DescrizioneRigo.Length > 16)
								RigaScontrino = RigaScontrino + itemD.DescrizioneRigo.Substring(0, 16);
							else
								RigaScontrino = RigaScontrino + itemD.DescrizioneRigo.Trim();
							ComandiRegistratore.Add(RigaScontrino);

							RigaScontrino = "7/0/2/";
							RigaScontrino = RigaScontrino + itemD.Totale.ToString("#####.00");
							ComandiRegistratore.Add(RigaScontrino);

							break;
						case "RT":
							ComandiRegistratore.Add("RT");
							break;
						case "PING":
							ComandiRegistratore.Add("PING");
							break;
						case "CMD":
							RigaScontrino = scontrino.ListaArticoli.First().DescrizioneRigo;
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "CC":
							// Texts are wrapped at 48 characters and every '/' becomes '-', since
							// '/' separates fields; empty descriptions send nothing. "m/" ends the
							// print.
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								if(!String.IsNullOrEmpty(item.DescrizioneRigo)) {
									descrizione = item.DescrizioneRigo;
									while(!String.IsNullOrEmpty(descrizione)) {
										string testo = string.Empty;
										if(descrizione.Length <= 48) {
											testo = descrizione.Replace("/", "-");
											descrizione = String.Empty;
										}
										else {
											testo = descrizione.Substring(0, 48).Replace("/", "-");
											descrizione = descrizione.Substring(48);
										}
										RigaScontrino = "7/1/1/" + testo.Trim() + "/";
										ComandiRegistratore.Add(RigaScontrino);
									}
								}
							}
							ComandiRegistratore.Add("m/");
							break;
						case "V":
						case "RS":
							descrizione = string.Empty;
							// Item lines start with "3/S/" on sales and "3/N/" on refunds.
							string testata = "S";
							if(scontrino.TipoMovimento != "RS") {
								// A PDF request adds a fixed "I/" line before the ">////" opening
								// line.
								if(scontrino.swPdf)
									ComandiRegistratore.Add("I/123456789/0");
								ComandiRegistratore.Add(">////");
							}
							else {
								testata = "N";
								if(scontrino.Matricola == "0000000000" || scontrino.Matricola == "00000000000")
									scontrino.Matricola = String.Empty;
								RigaScontrino = "-/";
								RigaScontrino = RigaScontrino + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
									scontrino.DataScontrino.Year.ToString("0000") + "/";
								RigaScontrino = RigaScontrino + scontrino.ChiusuraScontrino.ToString("0000") + "/";
								RigaScontrino = RigaScontrino + scontrino.NumeroScontrino.ToString("0000") + "/";
								// The serial field is added only when the serial is not blank.
								if(!string.IsNullOrEmpty(scontrino.Matricola))
									RigaScontrino = RigaScontrino + scontrino.Matricola + "/";
								ComandiRegistratore.Add(RigaScontrino);
							}
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								switch(item.TipoRigo) {
									case "C":
										descrizione = item.DescrizioneRigo;
										while(!String.IsNullOrEmpty(descrizione)) {
											string testo = string.Empty;
											if(descrizione.Length <= 48) {
												testo = descrizione.Replace("/", "-");
												descrizione = String.Empty;
											}
											else {
												testo = descrizione.Substring(0, 48).Replace("/", "-");
												descrizione = descrizione.Substring(48);
											}
											RigaScontrino = "7/1/1/" + testo.Trim() + "/";
											ComandiRegistratore.Add(RigaScontrino);
										}
										break;
									case "H":
										// A deposit sends a zero-price placeholder on its
										// department (1 when zero), then a "3/V/" line. Example:
										// department 2, Totale 30.00, "Acconto camera" gives
										// "3/S/Acconto su reparto 2//1/0.00/2////" and
										// "3/V/Acconto camera//1/30.00/2////".
										int repOld = item.RepartoIva;
										if(item.RepartoIva == 0)
											repOld = 1;
										// An H row starts with a zero-price "Acconto su reparto"
										// item on bridator department, department 1 when it is zero.
										RigaScontrino = "3/" + testata + "/Acconto su reparto " + repOld.ToString("0") + "//1/0.00/" + repOld.ToString("0") + "////";
										ComandiRegistratore.Add(RigaScontrino);
										RigaScontrino = "3/V/";
										// Descriptions over 30 characters fill two 30-character
										// fields; shorter ones leave the second field empty, hence
										// the "//".
										if(item.DescrizioneRigo.Length > 30) {
											string testo = item.DescrizioneRigo;
											if(testo.Length > 60)
												testo.Substring(0, 60);
											RigaScontrino = RigaScontrino + testo.Substring(0, 30).Replace("/", "-") + "/" + FunzioniStringhe.SubString(testo, 30, 30).Replace("/", "-");
										}
										else
											RigaScontrino = RigaScontrino + item.DescrizioneRigo.Replace("/", "-") + "/";
										RigaScontrino = RigaScontrino + "/1/";
										// ToString follows the current culture, so a comma
										// separator is turned into the dot used in this protocol.
										RigaScontrino = RigaScontrino + item.Totale.ToString("#####0.00").Replace(",", ".");
										if(item.RepartoIva != 0)
											RigaScontrino = RigaScontrino + "/" + item.RepartoIva.ToString("0");
										else
											RigaScontrino = RigaScontrino + "/1";
										RigaScontrino = RigaScontrino + "////";
										ComandiRegistratore.Add(RigaScontrino);
										break;
									default:
										if(item.Quantita == 0)
											item.Quantita = 1;
										switch(item.TipoRigo) {
											case "R":
												// Void rows get the same placeholder, lose any
												// "ACCONTO " text on the request item and are sent
												// as "3/V/".
												int repart = item.RepartoIva;
												if(item.RepartoIva == 0)
													repart = 1;
												RigaScontrino = "3/" + testata + "/Acconto su reparto " + repart.ToString("0") + "//1/0.00/" + repart.ToString("0") + "////";
												ComandiRegistratore.Add(RigaScontrino);
												item.DescrizioneRigo = item.DescrizioneRigo.Replace("ACCONTO ", "");
												RigaScontrino = "3/V/";
												break;
											default:
												RigaScontrino = "3/" + testata + "/";
												break;
										}
										if(item.DescrizioneRigo.Length > 30) {
											if(item.DescrizioneRigo.Length > 60)
												item.DescrizioneRigo.Substring(0, 60);
											RigaScontrino = RigaScontrino + item.DescrizioneRigo.Substring(0, 30).Replace("/", "-") + "/" + FunzioniStringhe.SubString(item.DescrizioneRigo, 30, 30).Replace("/", "-");
										}
										else
											RigaScontrino = RigaScontrino + item.DescrizioneRigo.Replace("/", "-") + "/";

										//Quantita
										RigaScontrino = RigaScontrino + "/" + item.Quantita.ToString("#####0.00").Replace(",", ".");

										//Prezzo
										RigaScontrino = RigaScontrino + "/" + Math.Abs(item.PrezzoUnitario).ToString("#####0.00").Replace(",", ".");

										//Reparto e SCP
										if(item.RepartoIva != 0)
											RigaScontrino = RigaScontrino + "/" + item.RepartoIva.ToString("0");
										else
											RigaScontrino = RigaScontrino + "/1";
										// After the description come quantity, absolute unit price
										// and department: 2 × 12.50 on department 0 ends
										// "/2.00/12.50/1////".
										RigaScontrino = RigaScontrino + "////";
										ComandiRegistratore.Add(RigaScontrino);
										// Row discounts follow as "4/" lines: the percentage ends
										// "///0/0/0/", while the amount discount times quantity
										// and the free-goods row value end "///0/0/1/".
										if(item.Sconto01 != decimal.Zero) {
											RigaScontrino = "4/";
											RigaScontrino = RigaScontrino + item.Sconto01.ToString("#0.00").Replace(",", ".") + "///0/0/0/";
											ComandiRegistratore.Add(RigaScontrino);
										}
										if(item.ScontoImporto != decimal.Zero) {
											RigaScontrino = "4/";
											RigaScontrino = RigaScontrino + (item.ScontoImporto * item.Quantita).ToString("#####0.00").Replace(",", ".") + "///0/0/1/";
											ComandiRegistratore.Add(RigaScontrino);
										}
										if(item.ScontoMerce == "M") {
											RigaScontrino = "4/";
											RigaScontrino = RigaScontrino + (item.PrezzoUnitario * item.Quantita).ToString("#####0.00").Replace(",", ".") + "///0/0/1/";
											ComandiRegistratore.Add(RigaScontrino);
										}
										if(item.TipoRigo == "O") {
											// Gift rows resend the line just built with the
											// character at index 2 replaced; for a plain item
											// "3/S/..." becomes "3/G/...".
											RigaScontrino = RigaScontrino.Substring(0, 2) + "G" + RigaScontrino.Substring(3);
											ComandiRegistratore.Add(RigaScontrino);
										}
										break;
								}
							}
							if(scontrino.Sconto01 != decimal.Zero) {
								// A document discount sends "U/" and then a "4/" line ending
								// "///0/1/0/".
								RigaScontrino = "U/";
								ComandiRegistratore.Add(RigaScontrino);
								RigaScontrino = "4/";
								RigaScontrino = RigaScontrino + scontrino.Sconto01.ToString("#0.00").Replace(",", ".") + "///0/1/0/";
								ComandiRegistratore.Add(RigaScontrino);
							}
							//Codice fiscale
							if(!string.IsNullOrEmpty(scontrino.CodiceFiscale) && scontrino.TipoMovimento == "V") {
								// The tax code goes on sales only, the lottery code on sales and
								// refunds, both as "I/" lines.
								RigaScontrino = "I/" + scontrino.CodiceFiscale.TrimEnd() + "/0/0";
								ComandiRegistratore.Add(RigaScontrino);
							}
							if(!string.IsNullOrEmpty(scontrino.CodiceLotteria)) {
								RigaScontrino = "I/" + scontrino.CodiceLotteria.TrimEnd() + "/0";
								ComandiRegistratore.Add(RigaScontrino);
							}
							if(scontrino.TipoMovimento != "RS") {
								if(scontrino.ListaIncassi != null && scontrino.ListaIncassi.Count() != 0) {
									// "}/" is sent only for sales where some payment is not cash.
									if(scontrino.ListaIncassi.Count(x => x.TipoIncasso == 1) != scontrino.ListaIncassi.Count())
										ComandiRegistratore.Add("}/");
								}
							}
							if(scontrino.ScontoCassa != decimal.Zero) {
								RigaScontrino = "5/11/";
								// "#######0.##" drops trailing zeros: 1.50 becomes "1.5" and 2.00
								// becomes "2".
								RigaScontrino = RigaScontrino + scontrino.ScontoCassa.ToString("#######0.##").Replace(",", ".") + "/";
								RigaScontrino = RigaScontrino + "Sconto cassa///";
								ComandiRegistratore.Add(RigaScontrino);
							}
							//E' accompagnato da incassi specifici
							if(!swSingolo) {
								foreach(RegistratoreCassaIncasso item in scontrino.ListaIncassi) {
									// Type codes: cash 1, cheques 3, card and bank transfer 2,
									// uncollected 4, tickets and vouchers 5, deposits 7; credit
									// (3) and unknown types keep 1.
									int tipo = 1;
									switch(item.TipoIncasso) {
										case 1:
											tipo = 1;
											break;
										case 2:
											tipo = 3;
											break;
										case 3:
											break;
										case 4:
											tipo = 2;
											break;
										case 5:
											tipo = 4;
											break;
										case 6:
											tipo = 5;
											break;
										case 7:
											tipo = 5;
											break;
										case 8:
											tipo = 5;
											break;
										case 9:
											tipo = 7;
											break;
										case 10:
											tipo = 2;
											break;
									}
									RigaScontrino = "5/";
									RigaScontrino = RigaScontrino + tipo.ToString("##") + "/";
									RigaScontrino = RigaScontrino + item.ImportoIncasso.ToString("#######0.##").Replace(",", ".") + "/";
									// The description, which must not be null, is split at 20
									// characters over two fields. Example: card 45.00 with "Carta
									// di credito aziendale" gives "5/2/45/Carta di credito
									// azi//endale/".
									if(item.DescrizioneIncasso.Length > 20)
										RigaScontrino = RigaScontrino + item.DescrizioneIncasso.Substring(0, 20);
									else
										RigaScontrino = RigaScontrino + item.DescrizioneIncasso;
									RigaScontrino = RigaScontrino + "//";
									if(item.DescrizioneIncasso.Length > 20)
										RigaScontrino = RigaScontrino + item.DescrizioneIncasso.Substring(20);
									RigaScontrino = RigaScontrino + "/";
									ComandiRegistratore.Add(RigaScontrino);
								}
							}
							else {
								// Fixed cash line whose amount field is 0.
								RigaScontrino = "5/1/0///////";
								ComandiRegistratore.Add(RigaScontrino);
							}
							if(scontrino.TipoMovimento != "RS") {
								if(scontrino.ListaIncassi != null && scontrino.ListaIncassi.Count() != 0) {
									if(scontrino.ListaIncassi.Count(x => x.TipoIncasso == 1) != scontrino.ListaIncassi.Count()) {
										// Payment detail after the payments, one text line each,
										// ended by "7/1/6//".
										ComandiRegistratore.Add("7/1/1/  DETTAGLIO FORME DI PAGAMENTO");
										foreach(RegistratoreCassaIncasso item in scontrino.ListaIncassi) {
											RigaScontrino = item.DescrizioneIncasso.Trim() + " " + item.ImportoIncasso.ToString("####0.00").Trim();
											ComandiRegistratore.Add("7/1/1/" + RigaScontrino + "/");
										}
										ComandiRegistratore.Add("7/1/6//");
									}
								}
							}
							break;
					}
					// Written only after every command for the movement has been added.
					sw = new StreamWriter(nomeRT);
					RispostaRT = EseguiRT(sw, scontrino, nomeRT);
					break;
				case TipoRegistratoreCassa.RCHNETTIS100:
					// Same slash protocol as the previous branch, with these differences: swRTCore
					// is set, IC and R send nothing, the annulment carries lottery code and serial
					// in one line, no PDF line precedes a sale, and the tax and lottery lines end
					// with a trailing '/'.
					swRTCore = true;
					switch(scontrino.TipoMovimento) {
						case "CG":
							RigaScontrino = "x/7//////";
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "RG":
							RigaScontrino = "x/1//////";
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "A":
							RigaScontrino = "q/1";
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "IC":
						case "R":
							break;
						case "AN":
							RigaScontrino = "+/1/";
							RigaScontrino = RigaScontrino + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
								scontrino.DataScontrino.Year.ToString("0000") + "/";
							RigaScontrino = RigaScontrino + scontrino.ChiusuraScontrino.ToString("0000") + "/";
							RigaScontrino = RigaScontrino + scontrino.NumeroScontrino.ToString("0000") + "/";
							// An empty lottery field is kept when there is no code, so the serial
							// always sits in the same position.
							if(!string.IsNullOrEmpty(scontrino.CodiceLotteria))
								RigaScontrino = RigaScontrino + scontrino.CodiceLotteria + "/";
							else
								RigaScontrino = RigaScontrino + "/";
							if(scontrino.Matricola == "0000000000" || scontrino.Matricola == "00000000000")
								scontrino.Matricola = String.Empty;
							RigaScontrino = RigaScontrino + scontrino.Matricola + "/";
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "D":
							RegistratoreCassaDettaglio itemD = scontrino.ListaArticoli.First();

							RigaScontrino = "7/0/1/";
							if(itemD.DescrizioneRigo.Length > 16)
								RigaScontrino = RigaScontrino + itemD.DescrizioneRigo.Substring(0, 16);
							else
								RigaScontrino = RigaScontrino + itemD.DescrizioneRigo.Trim();
							ComandiRegistratore.Add(RigaScontrino);

							RigaScontrino = "7/0/2/";
							RigaScontrino = RigaScontrino + itemD.Totale.ToString("#####.00");
							ComandiRegistratore.Add(RigaScontrino);

							break;
						case "RT":
							ComandiRegistratore.Add("RT");
							break;
						case "PING":
							ComandiRegistratore.Add("PING");
							break;
						case "CMD":
							RigaScontrino = scontrino.ListaArticoli.First().DescrizioneRigo;
							ComandiRegistratore.Add(RigaScontrino);
							break;
						case "CC":
							// Same 48-character wrapping; empty descriptions send nothing here as
							// well.
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								descrizione = item.DescrizioneRigo;
								while(!String.IsNullOrEmpty(descrizione)) {
									string testo = string.Empty;
									if(descrizione.Length <= 48) {
										testo = descrizione.Replace("/", "-");
										descrizione = String.Empty;
									}
									else {
										testo = descrizione.Substring(0, 48).Replace("/", "-");
										descrizione = descrizione.Substring(48);
									}
									RigaScontrino = "7/1/1/" + testo.Trim() + "/";
									ComandiRegistratore.Add(RigaScontrino);
								}
							}
							ComandiRegistratore.Add("m/");
							break;
						// The PDF movement forwards the first description as is.
						case "PDF":
							ComandiRegistratore.Add(scontrino.ListaArticoli.First().DescrizioneRigo);
							break;
						case "V":
						case "RS":
							descrizione = string.Empty;
							string testata = "S";
							if(scontrino.TipoMovimento != "RS") {
								ComandiRegistratore.Add(">////");
							}
							else {
								testata = "N";
								if(scontrino.Matricola == "0000000000" || scontrino.Matricola == "00000000000")
									scontrino.Matricola = String.Empty;
								RigaScontrino = "-/";
								RigaScontrino = RigaScontrino + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
									scontrino.DataScontrino.Year.ToString("0000") + "/";
								RigaScontrino = RigaScontrino + scontrino.ChiusuraScontrino.ToString("0000") + "/";
								RigaScontrino = RigaScontrino + scontrino.NumeroScontrino.ToString("0000") + "/";
								if(!string.IsNullOrEmpty(scontrino.Matricola))
									RigaScontrino = RigaScontrino + scontrino.Matricola + "/";
								ComandiRegistratore.Add(RigaScontrino);
							}
							// Item handling matches the previous branch line for line, including
							// placeholders, discounts and gift lines.
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								switch(item.TipoRigo) {
									case "C":
										descrizione = item.DescrizioneRigo;
										while(!String.IsNullOrEmpty(descrizione)) {
											string testo = string.Empty;
											if(descrizione.Length <= 48) {
												testo = descrizione.Replace("/", "-");
												descrizione = String.Empty;
											}
											else {
												testo = descrizione.Substring(0, 48).Replace("/", "-");
												descrizione = descrizione.Substring(48);
											}
											RigaScontrino = "7/1/1/" + testo.Trim() + "/";
											ComandiRegistratore.Add(RigaScontrino);
										}
										break;
									case "H":
										int repOld = item.RepartoIva;
										if(item.RepartoIva == 0)
											repOld = 1;
										RigaScontrino = "3/" + testata + "/Acconto su reparto " + repOld.ToString("0") + "//1/0.00/" + repOld.ToString("0") + "////";
										ComandiRegistratore.Add(RigaScontrino);
										RigaScontrino = "3/V/";
										if(item.DescrizioneRigo.Length > 30) {
											string testo = item.DescrizioneRigo;
											if(testo.Length > 60)
												testo.Substring(0, 60);
											RigaScontrino = RigaScontrino + testo.Substring(0, 30).Replace("/", "-") + "/" + FunzioniStringhe.SubString(testo, 30, 30).Replace("/", "-");
										}
										else
											RigaScontrino = RigaScontrino + item.DescrizioneRigo.Replace("/", "-") + "/";
										RigaScontrino = RigaScontrino + "/1/";
										RigaScontrino = RigaScontrino + item.Totale.ToString("#####0.00").Replace(",", ".");
										if(item.RepartoIva != 0)
											RigaScontrino = RigaScontrino + "/" + item.RepartoIva.ToString("0");
										else
											RigaScontrino = RigaScontrino + "/1";
										RigaScontrino = RigaScontrino + "////";
										ComandiRegistratore.Add(RigaScontrino);
										break;
									default:
										if(item.Quantita == 0)
											item.Quantita = 1;
										switch(item.TipoRigo) {
											case "R":
												int repart = item.RepartoIva;
												if(item.RepartoIva == 0)
													repart = 1;
												RigaScontrino = "3/" + testata + "/Acconto su reparto " + repart.ToString("0") + "//1/0.00/" + repart.ToString("0") + "////";
												ComandiRegistratore.Add(RigaScontrino);
												item.DescrizioneRigo = item.DescrizioneRigo.Replace("ACCONTO ", "");
												RigaScontrino = "3/V/";
												break;
											default:
												RigaScontrino = "3/" + testata + "/";
												break;
										}
										if(item.DescrizioneRigo.Length > 30) {
											if(item.DescrizioneRigo.Length > 60)
												item.DescrizioneRigo.Substring(0, 60);
											RigaScontrino = RigaScontrino + item.DescrizioneRigo.Substring(0, 30).Replace("/", "-") + "/" + FunzioniStringhe.SubString(item.DescrizioneRigo, 30, 30).Replace("/", "-");
										}
										else
											RigaScontrino = RigaScontrino + item.DescrizioneRigo.Replace("/", "-") + "/";

										//Quantita
										RigaScontrino = RigaScontrino + "/" + item.Quantita.ToString("#####0.00").Replace(",", ".");

										//Prezzo
										RigaScontrino = RigaScontrino + "/" + Math.Abs(item.PrezzoUnitario).ToString("#####0.00").Replace(",", ".");

										//Reparto e SCP
										if(item.RepartoIva != 0)
											RigaScontrino = RigaScontrino + "/" + item.RepartoIva.ToString("0");
										else
											RigaScontrino = RigaScontrino + "/1";
										RigaScontrino = RigaScontrino + "////";
										ComandiRegistratore.Add(RigaScontrino);
										if(item.Sconto01 != decimal.Zero) {
											RigaScontrino = "4/";
											RigaScontrino = RigaScontrino + item.Sconto01.ToString("#0.00").Replace(",", ".") + "///0/0/0/";
											ComandiRegistratore.Add(RigaScontrino);
										}
										if(item.ScontoImporto != decimal.Zero) {
											RigaScontrino = "4/";
											RigaScontrino = RigaScontrino + (item.ScontoImporto * item.Quantita).ToString("#####0.00").Replace(",", ".") + "///0/0/1/";
											ComandiRegistratore.Add(RigaScontrino);
										}
										if(item.ScontoMerce == "M") {
											RigaScontrino = "4/";
											RigaScontrino = RigaScontrino + (item.PrezzoUnitario * item.Quantita).ToString("#####0.00").Replace(",", ".") + "///0/0/1/";
											ComandiRegistratore.Add(RigaScontrino);
										}
										if(item.TipoRigo == "O") {
											RigaScontrino = RigaScontrino.Substring(0, 2) + "G" + RigaScontrino.Substring(3);
											ComandiRegistratore.Add(RigaScontrino);
										}
										break;
								}
							}
							if(scontrino.Sconto01 != decimal.Zero) {
								RigaScontrino = "U/";
								ComandiRegistratore.Add(RigaScontrino);
								RigaScontrino = "4/";
								RigaScontrino = RigaScontrino + scontrino.Sconto01.ToString("#0.00").Replace(",", ".") + "///0/1/0/";
								ComandiRegistratore.Add(RigaScontrino);
							}
							//Codice fiscale
							if(!string.IsNullOrEmpty(scontrino.CodiceFiscale) && scontrino.TipoMovimento == "V") {
								RigaScontrino = "I/" + scontrino.CodiceFiscale.TrimEnd() + "/0/";
								ComandiRegistratore.Add(RigaScontrino);
							}
							if(!string.IsNullOrEmpty(scontrino.CodiceLotteria)) {
								RigaScontrino = "I/" + scontrino.CodiceLotteria.TrimEnd() + "/0/";
								ComandiRegistratore.Add(RigaScontrino);
							}
							if(scontrino.TipoMovimento != "RS") {
								if(scontrino.ListaIncassi != null && scontrino.ListaIncassi.Count() != 0) {
									if(scontrino.ListaIncassi.Count(x => x.TipoIncasso == 1) != scontrino.ListaIncassi.Count())
										ComandiRegistratore.Add("}/");
								}
							}
							if(scontrino.ScontoCassa != decimal.Zero) {
								RigaScontrino = "5/11/";
								RigaScontrino = RigaScontrino + scontrino.ScontoCassa.ToString("#######0.##").Replace(",", ".") + "/";
								RigaScontrino = RigaScontrino + "Sconto cassa///";
								ComandiRegistratore.Add(RigaScontrino);
							}
							//E' accompagnato da incassi specifici
							if(!swSingolo) {
								foreach(RegistratoreCassaIncasso item in scontrino.ListaIncassi) {
									int tipo = 1;
									switch(item.TipoIncasso) {
										case 1:
											tipo = 1;
											break;
										case 2:
											tipo = 3;
											break;
										case 3:
											break;
										case 4:
											tipo = 2;
											break;
										case 5:
											tipo = 4;
											break;
										case 6:
											tipo = 5;
											break;
										case 7:
											tipo = 5;
											break;
										case 8:
											tipo = 5;
											break;
										case 9:
											tipo = 7;
											break;
										case 10:
											tipo = 2;
											break;
									}
									RigaScontrino = "5/";
									RigaScontrino = RigaScontrino + tipo.ToString("##") + "/";
									RigaScontrino = RigaScontrino + item.ImportoIncasso.ToString("#######0.##").Replace(",", ".") + "/";
									if(item.DescrizioneIncasso.Length > 20)
										RigaScontrino = RigaScontrino + item.DescrizioneIncasso.Substring(0, 20);
									else
										RigaScontrino = RigaScontrino + item.DescrizioneIncasso;
									RigaScontrino = RigaScontrino + "//";
									if(item.DescrizioneIncasso.Length > 20)
										RigaScontrino = RigaScontrino + item.DescrizioneIncasso.Substring(20);
									RigaScontrino = RigaScontrino + "/";
									ComandiRegistratore.Add(RigaScontrino);
								}
							}
							else {
								RigaScontrino = "5/1/0///////";
								ComandiRegistratore.Add(RigaScontrino);
							}
							if(scontrino.TipoMovimento != "RS") {
								if(scontrino.ListaIncassi != null && scontrino.ListaIncassi.Count() != 0) {
									if(scontrino.ListaIncassi.Count(x => x.TipoIncasso == 1) != scontrino.ListaIncassi.Count()) {
										ComandiRegistratore.Add("7/1/1/  DETTAGLIO FORME DI PAGAMENTO");
										foreach(RegistratoreCassaIncasso item in scontrino.ListaIncassi) {
											RigaScontrino = item.DescrizioneIncasso.Trim() + " " + item.ImportoIncasso.ToString("####0.00").Trim();
											ComandiRegistratore.Add("7/1/1/" + RigaScontrino + "/");
										}
										ComandiRegistratore.Add("7/1/6//");
									}
								}
							}
							break;
					}
					// Written only after every command for the movement has been added.
					sw = new StreamWriter(nomeRT);
					RispostaRT = EseguiRT(sw, scontrino, nomeRT);
					break;
				case TipoRegistratoreCassa.EPSON:
					swRTCore = true;
					// The header helper runs before the switch and the footer helper after it, so
					// every movement's elements sit between whatever those two add.
					TestataEpson();
					switch(scontrino.TipoMovimento) {
						case "CG":
							ComandiRegistratore.Add("<printerFiscalReport>");
							// Both reports carry Ope="1".
							ComandiRegistratore.Add("<printXZReport Ope=\"1\"/>");
							ComandiRegistratore.Add("</printerFiscalReport>");
							break;
						case "RG":
							ComandiRegistratore.Add("<printerFiscalReport>");
							ComandiRegistratore.Add("<printXReport Ope=\"1\"/>");
							ComandiRegistratore.Add("</printerFiscalReport>");
							break;
						case "A":
							ComandiRegistratore.Add("<printerCommand>");
							ComandiRegistratore.Add("<openDrawer operator=\"\"/>");
							ComandiRegistratore.Add("</printerCommand>");
							break;
						case "IC":
							ComandiRegistratore.Add("non implementato");
							break;
						case "AN":
							// With a PDF request, a separate fiscal-receipt block with two
							// directIO commands, the second padding "0103" to 260 characters,
							// precedes the void.
							if(scontrino.swPdf) {
								ComandiRegistratore.Add("<printerFiscalReceipt>");
								ComandiRegistratore.Add("   <directIO command=\"1133\" data=\"010102\"/>");
								ComandiRegistratore.Add("   <directIO command=\"1132\" data=\"" + FunzioniStringhe.PadRight("0103", 260) + "\"/>");
								ComandiRegistratore.Add("</printerFiscalReceipt>");
							}
							ComandiRegistratore.Add("<printerCommand>");
							// Void reference in one directIO data string: "0140001VOID ", closing,
							// number, ddMMyyyy and serial separated by spaces.
							RigaScontrino = "<directIO command=\"1078\" data=\"0140001VOID ";
							RigaScontrino = RigaScontrino + scontrino.ChiusuraScontrino.ToString("0000") + " ";
							RigaScontrino = RigaScontrino + scontrino.NumeroScontrino.ToString("0000") + " ";
							RigaScontrino = RigaScontrino + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
								scontrino.DataScontrino.Year.ToString("0000") + " ";
							if(scontrino.Matricola == "0000000000" || scontrino.Matricola == "00000000000")
								scontrino.Matricola = String.Empty;
							RigaScontrino = RigaScontrino + scontrino.Matricola + "\"";
							RigaScontrino = RigaScontrino + " />";
							ComandiRegistratore.Add(RigaScontrino);
							ComandiRegistratore.Add("</printerCommand>");
							break;
						case "R":
							ComandiRegistratore.Add("non implementato");
							break;
						case "D":
							RegistratoreCassaDettaglio itemD = scontrino.ListaArticoli.First();
							ComandiRegistratore.Add("<printerCommand>");
							string testo = itemD.Totale.ToString("####0.00").Trim();
							int dimensione = 17 - testo.Length;
							if(itemD.DescrizioneRigo.Length > dimensione)
								RigaScontrino = RigaScontrino + Varie.CorreggiDescrizioneXml(itemD.DescrizioneRigo.Substring(0, dimensione));
							else
								RigaScontrino = RigaScontrino + Varie.CorreggiDescrizioneXml(FunzioniStringhe.PadRight(itemD.DescrizioneRigo.Trim(), dimensione));
							// Same display layout as the other register types, with "&#8364;"
							// before each amount.
							RigaScontrino = RigaScontrino + "  &#8364;" + testo;
							testo = itemD.PrezzoUnitario.ToString("####0.00");
							dimensione = 19 - testo.Length;
							RigaScontrino = RigaScontrino + FunzioniStringhe.PadRight("TOTALE - ", dimensione) + "&#8364;" + testo;
							ComandiRegistratore.Add("<displayText operator=\"1\" data=\"" + RigaScontrino + "\"/>");
							ComandiRegistratore.Add("</printerCommand>");
							break;
						// Nothing is added for RT here, so only the header and footer commands
						// remain.
						case "RT":
							break;
						case "PING":
							ComandiRegistratore.Add("PING");
							break;
						case "CMD":
							ComandiRegistratore.Add("<printerCommand>");
							ComandiRegistratore.Add(scontrino.ListaArticoli.First().DescrizioneRigo);
							ComandiRegistratore.Add("</printerCommand>");
							break;
						case "CC":
							ComandiRegistratore.Add("<printerNonFiscal>");
							ComandiRegistratore.Add("<beginNonFiscal operator=\"1\"/>");
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								// Descriptions are trimmed on the request before the test, so
								// blank text counts as empty, and non-empty texts are printed
								// whole with no wrapping.
								item.DescrizioneRigo = item.DescrizioneRigo.Trim();
								if(!String.IsNullOrEmpty(item.DescrizioneRigo)) {
									if(item.DescrizioneRigo == "SCONTRINO DI CORTESIA")
										item.DescrizioneRigo = "           " + item.DescrizioneRigo;

									if(item.DescrizioneRigo.Contains("Arrivo") && item.DescrizioneRigo.Contains("Partenza")) {
										string[] campi = item.DescrizioneRigo.Split('-');
										RigaScontrino = "<printNormal Ope=\"1\" data=\"" + campi[0].Trim() + "\" Font=\"1\"/>";
										ComandiRegistratore.Add(RigaScontrino);
										RigaScontrino = "<printNormal Ope=\"1\" data=\"" + campi[1].Trim() + "\" Font=\"1\"/>";
										ComandiRegistratore.Add(RigaScontrino);
									}
									else {
										RigaScontrino = "<printNormal Ope=\"1\" data=\"" + item.DescrizioneRigo + "\" Font=\"1\"/>";
										ComandiRegistratore.Add(RigaScontrino);
									}
								}
								else {
									RigaScontrino = "<printNormal Ope=\"1\" data=\" \" Font=\"1\"/>";
									ComandiRegistratore.Add(RigaScontrino);
								}
							}
							ComandiRegistratore.Add("<endNonFiscal operator=\"1\"/>");
							ComandiRegistratore.Add("</printerNonFiscal>");
							break;
						case "PDF":
							ComandiRegistratore.Add("<printerCommand>");
							string testoP = scontrino.ListaArticoli.First().DescrizioneRigo;
							// The first description must be at least 22 characters. After eight
							// zeros the data takes bridator characters 14–17, 18–21, 0–1, 2–3 and 6–7,
							// then "00".
							RigaScontrino = "<directIO command=\"9226\" data=\"00000000" + testoP.Substring(14, 4) + testoP.Substring(18, 4);
							RigaScontrino = RigaScontrino + testoP.Substring(0, 2) + testoP.Substring(2, 2) + testoP.Substring(6, 2) + "00";
							RigaScontrino = RigaScontrino + "\" />";
							ComandiRegistratore.Add(RigaScontrino);
							ComandiRegistratore.Add("</printerCommand>");
							break;
						case "V":
						case "RS":
							ComandiRegistratore.Add("<printerFiscalReceipt>");
							if(scontrino.swPdf) {
								ComandiRegistratore.Add("   <directIO command=\"1133\" data=\"010102\"/>");
								ComandiRegistratore.Add("   <directIO command=\"1132\" data=\"" + FunzioniStringhe.PadRight("0103", 260) + "\"/>");
							}
							string tagScontrini = "printRecItem";
							if(scontrino.TipoMovimento == "RS") {
								// Refund: items use printRecRefund, and a messageType 4 note with
								// "REFUND", closing, number, ddMMyyyy and serial comes before
								// beginFiscalReceipt.
								tagScontrini = "printRecRefund";
								RigaScontrino = "<printRecMessage Ope=\"1\" message=\"REFUND ";
								RigaScontrino = RigaScontrino + scontrino.ChiusuraScontrino.ToString("0000") + " ";
								RigaScontrino = RigaScontrino + scontrino.NumeroScontrino.ToString("0000") + " ";
								RigaScontrino = RigaScontrino + scontrino.DataScontrino.Day.ToString("00") + scontrino.DataScontrino.Month.ToString("00") +
									scontrino.DataScontrino.Year.ToString("0000") + " ";
								if(scontrino.Matricola == "0000000000" || scontrino.Matricola == "00000000000")
									scontrino.Matricola = String.Empty;
								RigaScontrino = RigaScontrino + scontrino.Matricola + "\"";
								RigaScontrino = RigaScontrino + " messageType=\"4\" />";
								ComandiRegistratore.Add(RigaScontrino);
							}
							ComandiRegistratore.Add("<beginFiscalReceipt operator=\"1\"/>");
							foreach(RegistratoreCassaDettaglio item in scontrino.ListaArticoli) {
								switch(item.TipoRigo) {
									case "C":
										string[] campi;
										if(item.DescrizioneRigo.Contains("Arrivo") && item.DescrizioneRigo.Contains("Partenza")) {
											campi = item.DescrizioneRigo.Split('-');
											RigaScontrino = "<printRecMessage Ope=\"1\" message=\"" + campi[0].Trim() + "\"";
											RigaScontrino = RigaScontrino + " Type=\"4\" Index=\"1\" Font=\"1\"/>";
											ComandiRegistratore.Add(RigaScontrino);
											RigaScontrino = "<printRecMessage Ope=\"1\" message=\"" + campi[1].Trim() + "\"";
											RigaScontrino = RigaScontrino + " Type=\"4\" Index=\"1\" Font=\"1\"/>";
											ComandiRegistratore.Add(RigaScontrino);
										}
										else {
											RigaScontrino = "<printRecMessage Ope=\"1\" message=\"" + item.DescrizioneRigo.Trim() + "\"";
											RigaScontrino = RigaScontrino + " Type=\"4\" Index=\"1\" Font=\"1\"/>";
											ComandiRegistratore.Add(RigaScontrino);
										}
										break;
									case "H":
										RigaScontrino = "<printRecItemAdjustment description=\"";
										RigaScontrino = RigaScontrino + item.DescrizioneRigo.Trim() + "\"";
										// Amounts here are decimals with two places, not cents.
										// adjustmentType is 10 for service type "B" and 3
										// otherwise.
										RigaScontrino = RigaScontrino + " amount=\"" + Math.Abs(item.Totale).ToString("#####0.00") + "\"";
										if(item.RepartoIva != 0)
											RigaScontrino = RigaScontrino + " Dep=\"" + item.RepartoIva.ToString("0") + "\"";
										else
											RigaScontrino = RigaScontrino + " Dep=\"1\"";
										if(item.TipoServizio == "B")
											RigaScontrino = RigaScontrino + " adjustmentType=\"10\"/>";
										else
											RigaScontrino = RigaScontrino + " adjustmentType=\"3\"/>";
										ComandiRegistratore.Add(RigaScontrino);
										break;
									case "R":
										// Void rows are always sent as printRecRefund, even inside
										// a sale.
										RigaScontrino = "<printRecRefund Ope=\"1\" Text=\"";
										RigaScontrino = RigaScontrino + item.DescrizioneRigo.Trim() + "\"";
										RigaScontrino = RigaScontrino + " Qty=\"1\" UnitCost=\"" + Math.Abs(item.PrezzoUnitario * item.Quantita).ToString("#####0.00") + "\"";
										if(item.RepartoIva != 0)
											RigaScontrino = RigaScontrino + " Dep=\"" + item.RepartoIva.ToString("0") + "\"";
										else
											RigaScontrino = RigaScontrino + " Dep=\"1\"";
										RigaScontrino = RigaScontrino + " Just=\"1\"/>";
										ComandiRegistratore.Add(RigaScontrino);
										break;
									default:
										if(item.Quantita == 0)
											item.Quantita = 1;
										if(scontrino.swStampaQuantita == true) {
											RigaScontrino = "<printRecMessage Ope=\"1\" message=\"" + (item.Quantita.ToString().Trim() + " x " + item.PrezzoUnitario.ToString().Trim()).Trim() + "\"";
											RigaScontrino = RigaScontrino + " Type=\"4\" Index=\"1\" Font=\"1\"/>";
											ComandiRegistratore.Add(RigaScontrino);
										}
										//Riga scontrino
										RigaScontrino = "<" + tagScontrini + " Ope=\"1\" Text=\"";
										RigaScontrino = RigaScontrino + item.DescrizioneRigo.Trim() + "\"";
										// Quantity 1 with the absolute row value: 2 × 12.50 gives
										// UnitCost="25.00". In a refund the same line uses
										// printRecRefund.
										RigaScontrino = RigaScontrino + " Qty=\"1\" UnitCost=\"" + Math.Abs(item.PrezzoUnitario * item.Quantita).ToString("#####0.00") + "\"";
										if(item.RepartoIva != 0)
											RigaScontrino = RigaScontrino + " Dep=\"" + item.RepartoIva.ToString("0") + "\"";
										else
											RigaScontrino = RigaScontrino + " Dep=\"1\"";
										RigaScontrino = RigaScontrino + " Just=\"1\"/>";
										ComandiRegistratore.Add(RigaScontrino);
										//Sconto merce
										if(item.ScontoMerce == "M") {
											// Free goods are voided for the same row value right
											// after the item.
											RigaScontrino = "<printRecVoidItem Ope=\"1\" Text=\"Sconto merce\"";
											RigaScontrino = RigaScontrino + " Qty=\"1\" UnitCost=\"" + Math.Abs(item.PrezzoUnitario * item.Quantita).ToString("#####0.00") + "\"";
											if(item.RepartoIva != 0)
												RigaScontrino = RigaScontrino + " Dep=\"" + item.RepartoIva.ToString("0") + "\"";
											else
												RigaScontrino = RigaScontrino + " Dep=\"1\"";
											RigaScontrino = RigaScontrino + " Just=\"1\"/>";
											ComandiRegistratore.Add(RigaScontrino);
										}
										//GESTIONE TIPO O
										if(item.TipoRigo == "O") {
											RigaScontrino = "<printRecItemAdjustment description=\"";
											RigaScontrino = RigaScontrino + item.DescrizioneRigo.Trim() + "\"";
											// Gift rows add an adjustment of type 11 for the
											// absolute unit price, not multiplied by quantity.
											RigaScontrino = RigaScontrino + " amount=\"" + Math.Abs(item.PrezzoUnitario).ToString("#####0.00") + "\"";
											if(item.RepartoIva != 0)
												RigaScontrino = RigaScontrino + " Dep=\"" + item.RepartoIva.ToString("0") + "\"";
											else
												RigaScontrino = RigaScontrino + " Dep=\"1\"";
											RigaScontrino = RigaScontrino + " adjustmentType=\"11\"/>";
											ComandiRegistratore.Add(RigaScontrino);
										}
										break;
								}
							}
							//Codice fiscale
							if(!string.IsNullOrEmpty(scontrino.CodiceFiscale) && scontrino.TipoMovimento == "V") {
								// The tax code goes only on sales, prefixed with "01".
								RigaScontrino = "<directIO command=\"1061\" data=\"01" + scontrino.CodiceFiscale.TrimEnd() + "\"/>";
								ComandiRegistratore.Add(RigaScontrino);
							}
							if(!string.IsNullOrEmpty(scontrino.CodiceLotteria)) {
								// The lottery code goes on sales and refunds, padded to 16
								// characters and followed by "0000": an 8-character code gets 8
								// spaces.
								RigaScontrino = "<directIO command=\"1135\" data=\"01" + scontrino.CodiceLotteria.TrimEnd().PadRight(16) + "0000\"/>";
								ComandiRegistratore.Add(RigaScontrino);
							}
							//Sconto cassa
							if(scontrino.ScontoCassa != decimal.Zero) {
								// Cash discount: printRecTotal with Type 6, sent before the
								// payments.
								RigaScontrino = "<printRecTotal Ope=\"1\" Text=\"";
								RigaScontrino = RigaScontrino + "Sconto cassa\"";
								RigaScontrino = RigaScontrino + " Amount=\"" + scontrino.ScontoCassa.ToString("#####0.00") + "\"";
								RigaScontrino = RigaScontrino + " Type=\"6\"";
								RigaScontrino = RigaScontrino + " Index=\"00\"";
								RigaScontrino = RigaScontrino + " Just=\"1\"/>";
								ComandiRegistratore.Add(RigaScontrino);
							}

							//Pagamenti
							if(!swSingolo) {
								foreach(RegistratoreCassaIncasso item in scontrino.ListaIncassi) {
									RigaScontrino = "<printRecTotal Ope=\"1\" Text=\"";
									RigaScontrino = RigaScontrino + item.DescrizioneIncasso + "\"";
									// "#######0.##" drops trailing zeros, so 20.00 is sent as
									// "20".
									RigaScontrino = RigaScontrino + " Amount=\"" + item.ImportoIncasso.ToString("#######0.##") + "\"";
									//Contanti = 0
									//Assegni = 1
									int tipNuovo = 0;
									// Type/Index pairs: cash 0/0, cheques 1/0, credit 2/0, card
									// 2/1, uncollected 5/2, tickets and vouchers 3/2, deposits
									// 0/1, bank transfer 2/1; unknown types keep 0/0.
									int indNuovo = 0;
									switch(item.TipoIncasso) {
										case 1:
											tipNuovo = 0;
											break;
										case 2:
											tipNuovo = 1;
											break;
										case 3:
											tipNuovo = 2;
											break;
										case 4:
											tipNuovo = 2;
											indNuovo = 1;
											if(conacconto) {
												RigaScontrino = "<printRecMessage Ope=\"1\" messageType=\"8\" clearEFTPOSBuffer=\"0\"/>";
												ComandiRegistratore.Add(RigaScontrino);
											}
											break;
										case 5:
											tipNuovo = 5;
											indNuovo = 2;
											break;
										case 6:
											tipNuovo = 3;
											indNuovo = 2;
											break;
										case 7:
											tipNuovo = 3;
											indNuovo = 2;
											break;
										case 8:
											tipNuovo = 3;
											indNuovo = 2;
											break;
										case 9:
											tipNuovo = 0;
											indNuovo = 1;
											break;
										case 10:
											tipNuovo = 2;
											indNuovo = 1;
											break;
									}
									RigaScontrino = RigaScontrino + " Type=\"" + tipNuovo.ToString("#0") + "\"";
									RigaScontrino = RigaScontrino + " Index=\"" + indNuovo.ToString("0") + "\"";
									RigaScontrino = RigaScontrino + " Just=\"1\"/>";
									ComandiRegistratore.Add(RigaScontrino);
								}
							}
							else {
								// Single cash payment: total minus rounding minus discount, sent
								// as Type 0 Index 0.
								decimal ContantiImporto = scontrino.TotaleDocumento;
								ContantiImporto -= Convert.ToDecimal(Arrotondamento);
								ContantiImporto -= scontrino.ScontoCassa;
								RigaScontrino = "<printRecTotal Ope=\"1\" Text=\"";
								RigaScontrino = RigaScontrino + "Contanti\"";
								RigaScontrino = RigaScontrino + " Amount=\"" + ContantiImporto.ToString("#######0.##") + "\"";
								RigaScontrino = RigaScontrino + " Type=\"0\"";
								RigaScontrino = RigaScontrino + " Index=\"0\"";
								RigaScontrino = RigaScontrino + " Just=\"1\"/>";
								ComandiRegistratore.Add(RigaScontrino);
							}
							ComandiRegistratore.Add("<endFiscalReceipt operator=\"1\"/>");
							ComandiRegistratore.Add("</printerFiscalReceipt>");
							break;
					}
					// The footer helper runs for every movement of this register type, including
					// RT, which adds nothing in the switch.
					PiedeEpson();
					// The writer overwrites Scontrino.txt after PiedeEpson has added bridator commands.
					sw = new StreamWriter(nomeRT);
					RispostaRT = EseguiRT(sw, scontrino, nomeRT);
					break;
			}
			// Either an early error response, the demo response, or whatever EseguiRT returned.
			return RispostaRT;
		}
	}
}
