/*
 * Drives bulk email for bookings, assigns points of charge to a booked resource, and adds the
 * charges of a package to the current booking detail. EmailMassive picks a default account and
 * email type and opens the email page. GetPrenotazioniEmail loads the bookings for a period, and
 * InvioEmailMassive sends one message to each selected booking. For each booking,
 * InvioEmailMassive loads it into ItemCorrente before ConvertiTestoEmail fills the placeholders,
 * so ItemCorrente is shared state that must be set before any text conversion. The PDA methods
 * refill ListaPDA from the provider, and AggiungiPacchetto adds new charges to
 * DettaglioCorrente.ListaAddebiti and prices them.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Printing;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Linq;
using Libreria;
using Libreria.GestioneTabelle;
using GestioneAnagrafica;
using Model = Prenotazioni.Model;
using Prenotazioni.DataAccess;
using static Libreria.Email;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        #region Metodi

        /// <summary>
        /// The account is chosen in three fallback steps: first the account whose address matches
        /// the technician email case-insensitively, then the first account flagged Predefinito,
        /// then the first in the list. AccountSelezionato stays null only when ListaAccount is
        /// empty. The email type prefers code "confermaprenotazione" and otherwise falls back to
        /// the first type.
        /// </summary>
        internal void EmailMassive()
        {
            ListaAccount = Email.LeggiAccounts();
            var emailtecnico = Libreria.Email.LeggiEmailTecnico();
            if (!string.IsNullOrEmpty(emailtecnico))
                AccountSelezionato = ListaAccount.FirstOrDefault(x => x.IndirizzoEmail.ToLower() == emailtecnico.ToLower());
            if (AccountSelezionato == null)
                AccountSelezionato = ListaAccount.FirstOrDefault(x => x.Predefinito.HasValue && x.Predefinito.Value);
            if (AccountSelezionato == null)
                AccountSelezionato = ListaAccount.FirstOrDefault();

            ListaTipiEmail = this.CaricaTipiEmail();
            TipoEmailSelezionato = ListaTipiEmail.FirstOrDefault(x => x.Codice.ToLower() == "confermaprenotazione");
            if (TipoEmailSelezionato == null) TipoEmailSelezionato = ListaTipiEmail.FirstOrDefault();

            InfoPage.VediPage<UCPrenotazioniEmail>(ListaUC, this);
        }

        internal ObservableCollection<Tabelle> CaricaTipiEmail()
        {
            return provider.CaricaTipiEmail();
        }

        internal void GetPrenotazioniEmail()
        {
            // The period is rejected when either date is null or zero, or when the end is before
            // the start. A single-day period with start equal to end is accepted.
            if (DataInizioEmailFiltro.IsNullOrZero() || DataFineEmailFiltro.IsNullOrZero() || DataFineEmailFiltro < DataInizioEmailFiltro)
            {
                MessageBox.Show("Impostare correttamente il periodo!", InfoGlobali.TitoloMessaggio);
                return;
            }
            // The selection flag is cleared before the list is replaced, so the new rows are
            // loaded without it set.
            this.SelezioneEmail = false;
            this.ListaPrenotazioniEmail = provider.GetPrenotazioniEmail(IdStrutturaRicettivaEmailFiltro, DataInizioEmailFiltro, DataFineEmailFiltro, ListaCanaliEmailFiltro, TipoDateEmail.Codice);
        }

        internal void InvioEmailMassive()
        {
            // With no account there is nothing to send from, so the method returns without any
            // message.
            if (AccountSelezionato == null) return;
            foreach (var itempre in ListaPrenotazioniEmail.Where(x => x.Selezione))
            {
                // The full booking is loaded into ItemCorrente because ConvertiTestoEmail reads
                // all bridator placeholders from there.
                this.ItemCorrente = provider.GetPrenotazione(itempre.Progressivo);
                // The address check uses the row from the email list, not the booking just loaded
                // into ItemCorrente. Rows without a customer or an address are skipped silently.
                if (itempre.AnagraficaCliente == null || string.IsNullOrEmpty(itempre.AnagraficaCliente.IndirizzoEmail))
                    continue;

                // With no email type selected, the method leaves at the first booking that has an
                // address. In that case it shows no final message and leaves ItemCorrente set.
                if (this.TipoEmailSelezionato == null) return;
                string corpotesto;
                XDocument doc = CaricaEmail(this.TipoEmailSelezionato, out corpotesto);
                // A template without an Oggetto element makes this line throw
                // NullReferenceException, which stops the whole run.
                string oggetto = doc.Descendants().FirstOrDefault(x => x.Name.LocalName == "Oggetto").Value;

                string corpomail = string.Empty;
                bool isHtml = false;
                // The message counts as HTML only when the isHtml element exists and bridator value is
                // exactly "S".
                if (doc.Descendants().FirstOrDefault(x => x.Name.LocalName == "isHtml") != null && doc.Descendants().FirstOrDefault(x => x.Name.LocalName == "isHtml").Value == "S")
                {
                    isHtml = true;
                    string bodymail = doc.Descendants().FirstOrDefault(x => x.Name.LocalName == "Corpo").Value;
                    // In the HTML case the body comes from the corpotesto out value of
                    // CaricaEmail, not from the Corpo element.
                    corpomail = corpotesto;
                    corpomail = ConvertiTestoEmail(corpomail);
                    // The converted HTML is also written to a file named after the booking under
                    // the shared folder. For example, Progressivo 57 gives a file ending in
                    // ZenrelorCopietemp\Email57.html. WriteAllText overwrites any earlier file for
                    // the same booking.
                    string path = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\ZenrelorCopietemp\\Email" + ItemCorrente.Progressivo.ToString() + ".html";
                    File.WriteAllText(path, corpomail);
                }
                else
                {
                    corpomail = doc.Descendants().FirstOrDefault(x => x.Name.LocalName == "Corpo").Value;
                    corpomail = ConvertiTestoEmail(corpomail);
                }
                StringBuilder builder = new StringBuilder();
                // The recipient builder holds just this one address, so each booking gets its own
                // message.
                builder.Append(itempre.AnagraficaCliente.IndirizzoEmail);
                string bodyemail = string.Empty;
                string allegati = string.Empty;
                bool emailinviata = false;
                // Plain text and HTML go through different SendEmail overloads; the HTML call
                // passes four extra arguments.
                if (!isHtml) emailinviata = Email.SendEmail(builder, oggetto, corpomail, allegati, AccountSelezionato.Id);
                else emailinviata = Email.SendEmail(builder, oggetto, corpomail, allegati, AccountSelezionato.Id, false, false, null, null);
                if (emailinviata)
                {
                    // The send date is stored against the Id of the fully loaded booking, and only
                    // after a successful send. Failed sends leave no trace here.
                    provider.AggiornaDataInvioEmail(ItemCorrente.Id);
                    // A log entry is written only when a technician user is set. For HTML messages
                    // bridator body is left empty.
                    if (InfoGlobali.TecnicoUtente != null)
                    {
                        var memorandum = new Libreria.Comunicazioni.Memorandum()
                        {
                            IdTecnico = InfoGlobali.TecnicoUtente
                        };
                        memorandum.ListaDestinatari.Add(new Libreria.Comunicazioni.Memorandumdestinatari() {
                            IndirizzoEmail = itempre.AnagraficaCliente.IndirizzoEmail });
                        memorandum.Oggetto = oggetto;
                        if (!isHtml)
                            memorandum.Corpo = corpomail;
                        else
                            memorandum.Corpo = string.Empty;
                        memorandum.Allegati = allegati;
                        memorandum.Tipo = "E";
                        memorandum.DataOraRegistrazione = DateTime.Now;
                        Libreria.Comunicazioni.Comunicazioni.AggiornaMemorandum(memorandum);
                    }
                }

            }
            // Clears the booking left over from the last iteration once the loop ends.
            this.ItemCorrente = null;
            MessageBox.Show("Fine invio!", InfoGlobali.TitoloMessaggio);
        }
        /// <summary>
        /// Replaces the [#Name#] placeholders in value with data from ItemCorrente, so ItemCorrente
        /// must be loaded first. Placeholders whose condition is not met stay in the text as they
        /// are.
        /// </summary>
        public string ConvertiTestoEmail(string value)
        {
            // The addressee is normally the customer. The Clifor record is used instead when the
            // current deposit is flagged as an agency deposit, or when there is no customer but a
            // Clifor is set.
            var anagrafica = ItemCorrente.AnagraficaCliente;
            if (AccontoCorrente != null && AccontoCorrente.swAccontoAgenzia.GetValueOrDefault())
                anagrafica = ItemCorrente.AnagraficaClifor;
            if (anagrafica == null && ItemCorrente.Clifor != null) anagrafica = ItemCorrente.AnagraficaClifor;
            value = value.Replace("[#Progressivo#]", ItemCorrente.Progressivo.ToString());
            var descrizioneemail = ItemCorrente.Descrizione;
            var intestazioneemail = anagrafica.RagionprineVane;
            // Takes the first detail's description; an empty ListaDettaglio makes this throw.
            var descrizionedettaglio = ItemCorrente.ListaDettaglio.FirstOrDefault().Descrizione;
            if (anagrafica.Titolo == null) anagrafica.Titolo = string.Empty;
            var titoloemail = anagrafica.Titolo;

            // For LicenzaUso "909", the surname, the detail description and the title are
            // title-cased, for example "ALFA BETA" becomes "Alfa Beta". Descrizione becomes name
            // plus surname only when both are present; otherwise it keeps the booking description.
            if (InfoGlobali.LicenzaUso == "909")
            {
                intestazioneemail = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(anagrafica.Cognome.ToLower());
                if (!string.IsNullOrEmpty(anagrafica.Cognome) && !string.IsNullOrEmpty(anagrafica.Nome))
                    descrizioneemail = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(anagrafica.Nome.ToLower()) + " " + System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(anagrafica.Cognome.ToLower());
                descrizionedettaglio = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(descrizionedettaglio.ToLower());
                if (!string.IsNullOrEmpty(titoloemail))
                    titoloemail = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(titoloemail.ToLower());
            }
            value = value.Replace("[#Descrizione#]", descrizioneemail.ToString());


            if (anagrafica.RagionprineVane == null) anagrafica.RagionprineVane = string.Empty;
            value = value.Replace("[#IntestatarioEmail#]", intestazioneemail.ToString());

            if (anagrafica.Titolo == null) anagrafica.Titolo = string.Empty;
            value = value.Replace("[#TitoloEmail#]", titoloemail);

            value = value.Replace("[#DataArrivo#]", ItemCorrente.DataInizio.ToShortDateString());
            value = value.Replace("[#DataPartenza#]", ItemCorrente.DataFine.ToShortDateString());
            value = value.Replace("[#Durata#]", ItemCorrente.Durata.ToString());
            // Without a voucher, the [#Voucher#] placeholder is left in the text.
            if (!string.IsNullOrEmpty(ItemCorrente.Voucher)) value = value.Replace("[#Voucher#]", ItemCorrente.Voucher);
            value = value.Replace("[#DescrizioneDettaglio#]", descrizionedettaglio);
            if (value.Contains("[#DescrizioneDettagliata#]"))
            {
                Model.Tipologierisorse tipologia;
                // The room type comes from the first room of the first detail, or from its first
                // tipologia when no room is assigned yet. First throws if that Id is missing from
                // ListaTipologieCamere.
                if (ItemCorrente.ListaDettaglio[0].ListaCamere.Count() == 0)
                    tipologia = ListaTipologieCamere.First(x => x.Id == ItemCorrente.ListaDettaglio[0].ListaTipologie[0].IdTipologieRisorse);
                else
                    tipologia = ListaTipologieCamere.First(x => x.Id == ItemCorrente.ListaDettaglio[0].ListaCamere[0].IdTipologieRisorse);

                string rtf = tipologia.DescrizioneDettagliata;
                string htmlval = ConvertRtfToHtml(rtf);
                value = value.Replace("[#DescrizioneDettagliata#]", htmlval);
            }
            var tot = ItemCorrente.TotaleCamere.ToString();
            value = value.Replace("[#TotaleCamere#]", tot);
            value = value.Replace("[#TotaleOspiti#]", ItemCorrente.TotaleOspiti.ToString());
            if (ItemCorrente.ListaDettaglio.Count() > 0)
            {
                // Arrangiamento is filled from the first charge of service type "A" in the first
                // detail. If there is no such charge, the placeholder stays.
                var arrangiamento = ItemCorrente.ListaDettaglio[0].ListaAddebiti.FirstOrDefault(x => x.Servizio.htlTipoServizio == "A");
                if (arrangiamento != null)
                    value = value.Replace("[#Arrangiamento#]", arrangiamento.Servizio.Descrizione);
            }
            // TipologiaCamera is filled only when there is exactly one detail; with several
            // details it is left as is.
            if (ItemCorrente.ListaDettaglio.Count() == 1)
            {
                value = value.Replace("[#TipologiaCamera#]", ItemCorrente.ListaDettaglio[0].Descrizione);
            }

            value = value.Replace("[#Firma#]", InfoGlobali.DescrizioneUtente);

            if (value.Contains("[#ImportoDovuto#]"))
                value = value.Replace("[#ImportoDovuto#]", Preconto(true).ToDecimal().ToString("#####0.00"));

            if (value.Contains("[#QRCode#]"))
            {
                // The QR payload joins licence, structure, progressive number and voucher with
                // dots. For example, structure 3, progressive 57 and voucher "AB1" end in
                // ".3.57.AB1".
                var idnomereport = InfoGlobali.LicenzaUso + "." + ItemCorrente.IdStrutturaRicettiva.ToString() + "." + ItemCorrente.Progressivo.ToString() + "." + ItemCorrente.Voucher;
                var sorg = "data:image/png;base64," + QRCode.GeneraImmagine64(idnomereport);
                // The image is embedded inline as a base64 PNG data URI, so the message carries no
                // separate attachment.
                value = value.Replace("[#QRCode#]", string.Format("<img alt=\"{1}\" src=\"{0}\">", sorg, "QRCode"));
            }
            return value;
        }

        public static string ConvertRtfToHtml(string rtfText)
        {
            string html = string.Empty;
            html = rtfText;
            return html;
        }

        internal void CaricaListaPDA(Model.Prenotazionirisorse risorsa)
        {
            // The list is reset before the check, so a null resource or IdRisorsa 0 leaves it
            // empty rather than holding the previous resource's points.
            ListaPDA = new ObservableCollection<Model.Puntiaddebito>();
            if (risorsa == null || risorsa.IdRisorsa == 0) return;
            ListaPDA = provider.CaricaListaPDA(risorsa.IdRisorsa);
        }
        /// <summary>
        /// Loads the points of charge free over the current resource's dates. DataInizio and
        /// DataFine must have values, or .Value throws.
        /// </summary>
        internal void SelezionePDADisponibile()
        {
            var start = RisorsaCorrente.DataInizio.Value;
            var end = RisorsaCorrente.DataFine.Value;
            // When rooms are assigned and the resource ends on the departure day, the last day is
            // dropped. For example, 10 to 14 with departure on the 14th is queried as 10 to 13.
            if (DettaglioCorrente.ListaCamere.Count() != 0 && end == DettaglioCorrente.DataPartenza)
                end = end.AddDays(-1);
            var listaPDADisponibile = provider.CaricaPDADisponbili(RisorsaCorrente, start, end);
            ListaPDA = listaPDADisponibile;
        }

        internal void AggiungiPacchetto()
        {
            WPFPrenotazioniPacchetti wPFPrenotazioniPacchetti = new WPFPrenotazioniPacchetti(ListaPacchetti);
            // The dialog returns the chosen package; a null result means nothing was chosen and
            // nothing is added.
            this.PacchettoCorrente = wPFPrenotazioniPacchetti.ShowDialog();
            if (PacchettoCorrente == null) return;
            bool corrispettivauguale = false;
            // If any component is flagged swPresente, each added charge is also passed to
            // AggiornaAddebitiCasa, and discounts are refreshed when the detail has any.
            foreach (var item in DettaglioCorrente.ListaComponenti)
                if (item.swPresente.GetValueOrDefault()) corrispettivauguale = true;

            foreach (var itempa in PacchettoCorrente.ListaAddebiti)
            {
                bool tuttoregolare = true;
                // Giorno is a 1-based day offset from arrival. For example, with arrival on the
                // 10th, Giorno 1 gives the 10th and Giorno 3 gives the 12th.
                var datac = DettaglioCorrente.DataArrivo.AddDays(itempa.Giorno - 1);
                // Charges of service type "A" must fall before the departure day, while others may
                // fall on it. With departure on the 13th, a Giorno 4 charge is skipped for type
                // "A" but kept otherwise.
                if (itempa.Servizio.htlTipoServizio == "A" && datac >= DettaglioCorrente.DataPartenza) tuttoregolare = false;
                if (itempa.Servizio.htlTipoServizio != "A" && datac > DettaglioCorrente.DataPartenza) tuttoregolare = false;
                if (tuttoregolare)
                {
                    AddebitoCorrente = new Model.Prenotazioniaddebiti();
                    AddebitoCorrente.DataInizio = datac;
                    AddebitoCorrente.IdServizio = itempa.IdServizio;
                    AddebitoCorrente.Servizio = ListaServizi.FirstOrDefault(x => x.Id == AddebitoCorrente.IdServizio);
                    AddebitoCorrente.IdReparto = itempa.IdReparto;
                    AddebitoCorrente.Periodicita = itempa.Periodicita.HasValue ? (byte?)itempa.Periodicita.GetValueOrDefault() : null;
                    AddebitoCorrente.Quantita = itempa.Quantita;
                    AddebitoCorrente.TipoAddebito = itempa.TipoAddebito;
                    AddebitoCorrente.Addebito = itempa.Addebito;
                    // The end date is start plus Durata minus one, for example the 10th with
                    // Durata 3 gives the 12th. For type "A" it is left unset when it would be the
                    // day before departure.
                    if (itempa.Durata.IsNullOrZero() == false)
                    {
                        int durata = itempa.Durata.Value;
                        var datafine = datac.AddDays(durata - 1);
                        if (itempa.Servizio.htlTipoServizio != "A" || datafine != DettaglioCorrente.DataPartenza.AddDays(-1))
                            AddebitoCorrente.DataFine = datafine;

                    }
                    // Added before bridator price is set; the same object is in the list, so the later
                    // Valore also shows there.
                    DettaglioCorrente.ListaAddebiti.Add(AddebitoCorrente);
                    // Price order: a non-zero package Valore is used as is. Otherwise type "A"
                    // services go through LeggiListino. Other services take the value of the
                    // matching service in the hotel price list season of the first date entry
                    // starting on or before arrival.
                    if (itempa.Valore.IsNullOrZero() == false)
                    {
                        AddebitoCorrente.Valore = itempa.Valore.ToDecimal();

                    }
                    else
                    {
                        if (AddebitoCorrente.Servizio.htlTipoServizio == "A")
                        {
                            LeggiListino(AddebitoCorrente.Servizio);
                        }
                        else
                        {
                            var listino = PrendiListino(ItemCorrente.IdCtrHotel);
                            var data = listino.ListaDate.FirstOrDefault(x => x.DataInizio <= DettaglioCorrente.DataArrivo);
                            if (data != null)
                            {
                                var stagione = CercaStagione(listino, data.IdCtrHotelStagioni);
                                // With no matching price entry, Valore stays at bridator default.
                                if (stagione.ListaAddebiti.Count() != 0)
                                {
                                    var add = stagione.ListaAddebiti.FirstOrDefault(x => x.IdServizi == itempa.IdServizio);
                                    if (add != null) AddebitoCorrente.Valore = add.Valore.ToDecimal();
                                }
                            }
                        }
                    }
                    if (corrispettivauguale)
                    {
                        provider.AggiornaAddebitiCasa(DettaglioCorrente, AddebitoCorrente);
                        if (DettaglioCorrente.ListaSconti.Count() != 0)
                            provider.AggiornaScontoAddebiti(DettaglioCorrente);
                    }
                }
            }
            // Clears the working charge so later edits do not touch the last added one.
            AddebitoCorrente = null;
        }

        #endregion
    }
}
