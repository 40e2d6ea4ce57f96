/*
 * Builds booking e-mail content, obtains a payment-gateway nonce for the current booking, and
 * switches the panel shown in FrameGestione. valorizzaSegnalibri reads ItemCorrente and
 * PagamentoOnlineCorrente and writes each value into the placeholder list through
 * SegnalibriEmailManager. getNexiNonce reuses a nonce stored by provider, or builds and signs a
 * request, sends it, and stores the returned nonce. The Richiamo methods share the
 * swDettaglioAperto flag: an open detail panel must be saved through AggiornaDettaglio before
 * another panel replaces it.
 */
using System; using System.Collections.Generic; using System.Text; using System.ComponentModel; using System.Windows; using System.Data.Common; using System.Linq; using System.Windows.Controls; using System.Windows.Media; using System.Collections.ObjectModel; using GestioneAnagrafica.Model; using Controlli; using Planning.Model; using GestioneAnagrafica.DataAccess; using Prenotazioni.DataAccess; using Libreria; using LibreriaHotel.Model; using System.Globalization;
using Prenotazioni.Model;
using Newtonsoft.Json;
using Tipologierisorse = Prenotazioni.Model.Tipologierisorse;

namespace Prenotazioni.VVModel
{
	public partial class PrenotazioniVVM : INotifyPropertyChanged
	{
		/// <summary>
		/// Fills the e-mail placeholders from the current booking. Assumes at least one detail line
		/// exists: ListaDettaglio[0] and bridator first room or room type are read without a count
		/// check.
		/// </summary>
		private void valorizzaSegnalibri(List<Libreria.SegnalibroEmail> segnalibri)
		{
			// Guarantees a customer object so the later reads of its name, title and surname have
			// something to read.
			if (ItemCorrente.AnagraficaCliente == null)
				ItemCorrente.AnagraficaCliente = new GestioneAnagrafica.Model.Anagrafica();
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "Progressivo", ItemCorrente.Progressivo.ToString());
			string descr = ItemCorrente.Descrizione;
			// Read before the default on the next lines is applied, so intestatario can still be
			// null here.
			string intestatario = ItemCorrente.AnagraficaCliente.RagionprineVane;
			string descrdett = ItemCorrente.ListaDettaglio.FirstOrDefault().Descrizione;
			if (ItemCorrente.AnagraficaCliente.Titolo == null) ItemCorrente.AnagraficaCliente.Titolo = string.Empty;
			string titolo = ItemCorrente.AnagraficaCliente.Titolo;
			// Only for this licence value, names are rewritten in title case. They are lowered
			// first because TextInfo.ToTitleCase leaves all-uppercase words unchanged, so "ROSSI"
			// becomes "Rossi".
			if (InfoGlobali.LicenzaUso == "909")
			{
				intestatario = CultureInfo.CurrentCulture.TextInfo.ToTitleCase(ItemCorrente.AnagraficaCliente.Cognome.ToLower());
				// descr becomes "Nome Cognome" only when both parts are non-empty; otherwise it
				// keeps ItemCorrente.Descrizione.
				if (!string.IsNullOrEmpty(ItemCorrente.AnagraficaCliente.Cognome) && !string.IsNullOrEmpty(ItemCorrente.AnagraficaCliente.Nome))
					descr = CultureInfo.CurrentCulture.TextInfo.ToTitleCase(ItemCorrente.AnagraficaCliente.Nome.ToLower()) + " " + CultureInfo.CurrentCulture.TextInfo.ToTitleCase(ItemCorrente.AnagraficaCliente.Cognome.ToLower());
				descrdett = CultureInfo.CurrentCulture.TextInfo.ToTitleCase(descrdett.ToLower());
				if (!string.IsNullOrEmpty(titolo))
					titolo = CultureInfo.CurrentCulture.TextInfo.ToTitleCase(titolo.ToLower());
			}
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "Descrizione", descr.ToString());
			if (ItemCorrente.AnagraficaCliente.RagionprineVane == null) ItemCorrente.AnagraficaCliente.RagionprineVane = string.Empty;
			// A null holder name still sets the placeholder, to an empty string, so it does not
			// keep its previous value.
			if(intestatario != null)
				SegnalibriEmailManager.Manager.SetValue(segnalibri, "IntestatarioEmail", intestatario.ToString());
			else
				SegnalibriEmailManager.Manager.SetValue(segnalibri, "IntestatarioEmail", string.Empty);
			if (ItemCorrente.AnagraficaCliente.Titolo == null) ItemCorrente.AnagraficaCliente.Titolo = string.Empty;
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "TitoloEmail", titolo);
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "DataArrivo", ItemCorrente.DataInizio.ToShortDateString());
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "DataPartenza", ItemCorrente.DataFine.ToShortDateString());
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "Durata", ItemCorrente.Durata.ToString());
			// With no voucher the Voucher placeholder is left as it was.
			if (!string.IsNullOrEmpty(ItemCorrente.Voucher))
				SegnalibriEmailManager.Manager.SetValue(segnalibri, "Voucher", ItemCorrente.Voucher.ToString());
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "DescrizioneDettaglio", descrdett);
			Tipologierisorse cam;
			// The room type comes from the first assigned room of the first detail line, or from
			// its first requested type when no room is assigned yet.
			if (ItemCorrente.ListaDettaglio[0].ListaCamere.Count() == 0)
				cam = ListaTipologieCamere.First(x => x.Id == ItemCorrente.ListaDettaglio[0].ListaTipologie[0].IdTipologieRisorse);
			else
				cam = ListaTipologieCamere.First(x => x.Id == ItemCorrente.ListaDettaglio[0].ListaCamere[0].IdTipologieRisorse);
			// DescrizioneDettagliata is written only when the room type has a non-empty one.
			if (cam != null)
				if (!string.IsNullOrEmpty(cam.DescrizioneDettagliata))
					SegnalibriEmailManager.Manager.SetValue(segnalibri, "DescrizioneDettagliata", cam.DescrizioneDettagliata);
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "TotaleCamere", ItemCorrente.TotaleCamere.ToString());
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "TotaleOspiti", ItemCorrente.TotaleOspiti.ToString());
			if (ItemCorrente.ListaDettaglio.Count() > 0)
			{
				// The first charge of the first detail line whose service type is "A" supplies the
				// Arrangiamento text.
				var arr = ItemCorrente.ListaDettaglio[0].ListaAddebiti.FirstOrDefault((x) => x.Servizio.htlTipoServizio == "A");
				if (arr != null)
					SegnalibriEmailManager.Manager.SetValue(segnalibri, "Arrangiamento", arr.DescrizioneServizio);
			}
			// With several detail lines there is no single room type, so the placeholder is filled
			// only for exactly one line.
			if (ItemCorrente.ListaDettaglio.Count() == 1)
				SegnalibriEmailManager.Manager.SetValue(segnalibri, "TipologiaCamera", ItemCorrente.ListaDettaglio[0].Descrizione);
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "Firma", InfoGlobali.DescrizioneUtente);
			// The pre-bill total is shown with two decimals and at least one integer digit, so 0.5
			// gives "0.50" with the current culture's separator.
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "ImportoDovuto", Libreria.FunzioniNumeriche.ToDecimal(Preconto(true)).ToString("#####0.00"));

			// Dot-separated payload of licence, structure id, progressive and voucher. With
			// structure 3, progressive 125 and an empty voucher, it ends in "3.125." with a
			// trailing dot.
			var qrStringa = InfoGlobali.LicenzaUso + "." + ItemCorrente.IdStrutturaRicettiva.ToString() + "." + ItemCorrente.Progressivo.ToString() + "." + ItemCorrente.Voucher;
			// A data URI embeds the PNG inside the HTML, so the e-mail carries the QR code with no
			// separate attachment.
			var qrUri = "data:image/png;base64," + Libreria.QRCode.GeneraImmagine64(qrStringa);
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "QRCode", string.Format("<img alt=\"{1}\" src=\"{0}\">", qrUri, "QRCode"));
			
			SegnalibriEmailManager.Manager.SetValue(segnalibri, "OggettoEmail", PagamentoOnlineCorrente.Descrizione);
		}

		private string getNexiNonce()
		{
			// A nonce already saved for this booking is returned as is; a new one is requested
			// only when none is stored.
			string nonce = provider.GetNonce(ItemCorrente.Id);
			if (nonce == null)
			{
				// Milliseconds since the Unix epoch in UTC, rounded to an integer. The same string
				// goes into both the signed text and the request body.
				double timestamp = Math.Round(DateTime.UtcNow.Subtract(new DateTime(1970, 1, 1)).TotalMilliseconds);
				nexipren obj = new nexipren();
				obj.codiceTransazione = PagamentoOnlineCorrente.CodTrans;
				obj.apiKey = PagamentoOnlineCorrente.POAlias;
				obj.timeStamp = timestamp.ToString();
				// Defaults the no-show amount to zero so the .Value reads below do not fail.
				if (!PagamentoOnlineCorrente.ImportoNoShow.HasValue)
					PagamentoOnlineCorrente.ImportoNoShow = 0M;
				// Signed text made of key=value pairs joined with no separator. Field order, the
				// optional idTermCond and the secret key appended at the end must all match what
				// the gateway expects, or the MAC will not verify.
				var msg = "apiKey=" + PagamentoOnlineCorrente.POAlias +
					"codiceTransazione=" + PagamentoOnlineCorrente.CodTrans +
					"tipoPrenotazione=" + PagamentoOnlineCorrente.TipoTransazioneNexi.Codice +
					"codicePrenotazione=" + PagamentoOnlineCorrente.Identificativo +
					"dataPrenotazione=" + ItemCorrente.DataInizio.ToString("dd/MM/yyyy");
				if (!string.IsNullOrEmpty(PagamentoOnlineCorrente.TermineCondizione))
					msg += "idTermCond=" + PagamentoOnlineCorrente.TermineCondizione;
				// Amounts are sent in hundredths: 12.50 becomes "1250".
				msg += "importoNoShow=" + Math.Round(PagamentoOnlineCorrente.ImportoNoShow.Value * 100, 0).ToString() +
					"timeStamp=" + timestamp.ToString() +
					PagamentoOnlineCorrente.POChiaveSegreta;
				var mac = pagamentoonlinecorrente.CalculateMac(msg);
				incassoGarantito garantito = new incassoGarantito();
				garantito.codicePrenotazione = PagamentoOnlineCorrente.Identificativo.ToString();
				garantito.codiceStruttura = PagamentoOnlineCorrente.POId;
				garantito.nomeIntestatario = ItemCorrente.AnagraficaCliente.Nome;
				garantito.cognomeIntestatario = ItemCorrente.AnagraficaCliente.Cognome;
				garantito.numeroOspiti = ItemCorrente.TotaleOspiti.ToString();
				garantito.checkIn = ItemCorrente.DataInizio.ToString("dd/MM/yyyy");
				garantito.checkOut = ItemCorrente.DataFine.ToString("dd/MM/yyyy");
				garantito.numeroNotti = ItemCorrente.Durata.ToString();
				garantito.tipoPrenotazione = PagamentoOnlineCorrente.TipoTransazioneNexi.Codice;
				if (!string.IsNullOrEmpty(PagamentoOnlineCorrente.TermineCondizione))
					garantito.idTermCond = PagamentoOnlineCorrente.TermineCondizione;
				// A refundable booking requires all four refund fields. If any is missing the user
				// is told and null is returned, and nothing is saved.
				if (garantito.tipoPrenotazione == "RIMBORSABILE")
				{
					if (!pagamentoonlinecorrente.GiorniRimborsoTotale.HasValue || !pagamentoonlinecorrente.GiorniRimborsoParziale.HasValue || !pagamentoonlinecorrente.GiorniNessunRimborso.HasValue || !pagamentoonlinecorrente.PercentualeRimborsoParziale.HasValue)
					{
						MessageBox.Show("Giorni rimborso e percentuale rimborso obbligatorio in caso di transsazione RIMBORSABILE");
						return null;
					}
					garantito.giorniRimborsoTotale = pagamentoonlinecorrente.GiorniRimborsoTotale.ToString();
					garantito.giorniRimborsoParziale = pagamentoonlinecorrente.GiorniRimborsoParziale.ToString();
					garantito.giorniNessunRimborso = pagamentoonlinecorrente.GiorniNessunRimborso.ToString();
					garantito.percentualeRimoborsoParziale = pagamentoonlinecorrente.PercentualeRimborsoParziale.ToString();
				}
				garantito.dataPrenotazione = ItemCorrente.DataInizio.ToString("dd/MM/yyyy");
				garantito.dataFinePrenotazione = ItemCorrente.DataFine.ToString("dd/MM/yyyy");
				garantito.datiOspiti = new List<string> { ItemCorrente.AnagraficaCliente.Nome + " " + ItemCorrente.AnagraficaCliente.Cognome };
				garantito.importoNoShow = Math.Round(pagamentoonlinecorrente.ImportoNoShow.Value * 100, 0).ToString();
				garantito.importoPrenotazione = Math.Round(pagamentoonlinecorrente.ImportoPrenotazione * 100, 0).ToString();
				// A guaranteed booking requires a non-zero no-show amount, a cancellation policy
				// and a non-zero number of cancellation days in that policy.
				if (garantito.tipoPrenotazione == "GARANTITA" && pagamentoonlinecorrente.ImportoNoShow.IsNullOrZero())
				{
					MessageBox.Show("Importo NoShow obbligatorio in caso di transazione GARANTITA");
					return null;
				}
				if (garantito.tipoPrenotazione == "GARANTITA")
				{
					if (ItemCorrente.IdCancellationPolicy == null)
					{
						MessageBox.Show("In caso di transazione GARANTITA è necessario indicare una cancellation policy");
						return null;
					}
					int? ggcan = provider.GetGiorniCancellazioneGarantita(ItemCorrente.IdCancellationPolicy);
					if (ggcan.IsNullOrZero())
					{
						MessageBox.Show("In caso di transazione GARANTITA è necessario indicare i giorni di cancellazione nella cancellation policy selezionata");
						return null;
					}
					garantito.dataCancellazione = null;
					garantito.templateGarantita = "ORA";
					// Cancellation days are converted to hours: 2 days gives "48".
					garantito.oreCancellazione = (ggcan.Value * 24).ToString();
				}
				obj.incassoGarantito = garantito;
				obj.mac = mac;
				var jsonString = JsonConvert.SerializeObject(obj);
				var clientUri = "https://";
				// Debug mode sends the request to the integration host instead of production.
				if (InfoGlobali.ModalitaDebug)
					clientUri += "int-";
				clientUri += "ecommerce.nexi.it/ecomm/api/vas/ig/creaNonce";
				var res = LibreriaWS.Sender.NexiSendRequest(clientUri, jsonString);
				// The sender reports failures as text prefixed "ERR - "; Substring(6) removes
				// those six characters before the text is shown.
				if (res.StartsWith("ERR - "))
				{
					MessageBox.Show(res.Substring(6));
					return null;
				}
				var resp = JsonConvert.DeserializeObject<nexiresp>(res);
				if (resp != null)
				{
					// A "KO" outcome, in any letter case, shows the gateway's error message and
					// returns null.
					if (resp.esito.ToUpper() == "KO")
					{
						MessageBox.Show(resp.errore.messaggio);
						return null;
					}
					else
						nonce = resp.xpayNonce;
				}
				else
					return null;
				// Only a successful response is saved, so every failed attempt leads to a fresh
				// request on the next call.
				provider.SaveNonce(ItemCorrente.Id, nonce);
			}
			return nonce;
		}

		private void RichiamoDettaglio()
		{
			// Leaving an open detail panel first commits it; if AggiornaDettaglio fails, the
			// current panel stays. In comparison mode this step is skipped.
			if (swDettaglioAperto && !swConfronto)
				if (!AggiornaDettaglio())
					return;
			UCPrenotazioniDettaglio uc = new UCPrenotazioniDettaglio(this);
			FrameGestione.Children.Clear();
			FrameGestione.Children.Add(uc);
			// A saved booking with exactly one detail line opens that line directly and marks the
			// detail panel as open.
			if (ItemCorrente.Id != 0 && ItemCorrente.ListaDettaglio.Count() == 1)
			{
				ModificaDettaglio(ItemCorrente.ListaDettaglio.First());
				swDettaglioAperto = true;
			}
			else
				swDettaglioAperto = false;
		}

		private void RichiamoDatiAnagrafici()
		{
			if (swDettaglioAperto)
				if (!AggiornaDettaglio())
					return;
			// A booking with a linked customer id reloads the customer from
			// GestioneAnagraficaProvider, so this panel starts from the stored data rather than
			// the in-memory copy.
			if (ItemCorrente.AnagraficaCliente == null)
				ItemCorrente.AnagraficaCliente = new Anagrafica();
			else if (ItemCorrente.IdAnagrafica.HasValue && ItemCorrente.IdAnagrafica != 0)
				ItemCorrente.AnagraficaCliente = GestioneAnagraficaProvider.GetAnagrafica(ItemCorrente.IdAnagrafica.Value);
			UCPrenotazioniDatiAnagrafici temp = new UCPrenotazioniDatiAnagrafici(this);
			// The panel is kept in ucana so other code can reach bridator controls; gender is set by
			// hand on the combo after construction.
			ucana = temp;
			temp.UCAnagrafica.CmbSesso.SelectedValue = ItemCorrente.AnagraficaCliente.Sesso;
			FrameGestione.Children.Clear();
			FrameGestione.Children.Add(temp);
			// The detail panel is no longer shown, so later switches do not try to commit it.
			swDettaglioAperto = false;
		}

		private void RichiamoAcconti()
		{
			// Same guard as the other panels: an unsaved detail blocks the switch.
			if (swDettaglioAperto)
				if (!AggiornaDettaglio())
					return;
			UCPrenotazioniAcconti temp = new UCPrenotazioniAcconti(this);
			FrameGestione.Children.Clear();
			FrameGestione.Children.Add(temp);
			swDettaglioAperto = false;
		}

		private void RichiamoAltriDati()
		{
			if (swDettaglioAperto)
				if (!AggiornaDettaglio())
					return;
			UCPrenotazioniAltriDati temp = new UCPrenotazioniAltriDati(this);
			FrameGestione.Children.Clear();
			FrameGestione.Children.Add(temp);
			swDettaglioAperto = false;
		}

		private void RichiamoRooming()
		{
			// Calls the overload with null.
			RichiamoRooming(null);
		}
	}
}
