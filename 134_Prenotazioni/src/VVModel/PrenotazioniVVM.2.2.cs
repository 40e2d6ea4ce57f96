/*
 * Drives the quote screens of the bookings view model: removing and editing price rows, recording
 * contacts and state changes in the quote history, and printing a pre-bill. The contact and
 * state-change flows first put a new or chosen Preventivistorico in PreventivoStoricoCorrente and
 * switch page with InfoPage.CambiaPage. A Registra method then stamps the time, hands the record
 * and the quote to provider, reloads the quotes with GetPreventivi and returns to the quote list.
 * Row edits open modal windows bound to this view model and recompute the total with
 * CalcolaTotalePreventivo when confirmed. PrecontoPreventivo fills one ContiHotel through
 * reflection and passes it to the print library.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Prenotazioni.VVModel;
using GestioneAnagrafica.VVModel;
using System.Collections.ObjectModel;
using Prenotazioni.Model;
using Libreria;
using System.Windows;
using System.Resources;
using System.ComponentModel;
using System.Xml.Serialization;
using LibreriaModelStampe.Model;
using Libreria.GestioneTabelle;
using System.Windows.Controls;
using System.Windows.Media.Media3D;
using System.Xml.Linq;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Removes the selected price row from the list matching bridator Tipo: "S" from services, "R"
        /// from resources, any other value from the room commitments. The quote total is then
        /// recomputed so it never keeps the removed row's amount.
        /// </summary>
        internal void CancellaPrezzoPreventivo()
        {
            switch (PrezziPreventiviCorrente.Tipo)
            {
                case "S": PreventivoCorrente.ListaServizi.Remove(PrezziPreventiviCorrente); break;
                case "R": PreventivoCorrente.ListaRisorse.Remove(PrezziPreventiviCorrente); break;
                default: PreventivoCorrente.ListaImpegno.Remove(PrezziPreventiviCorrente); break;
            }
            CalcolaTotalePreventivo();
        }

        internal void NuovoContatto()
        {
            // The new history record is tied to the current quote only through IdPreventivi;
            // nothing is saved until RegistraContatto runs.
            PreventivoStoricoCorrente = new Preventivistorico();
            PreventivoStoricoCorrente.IdPreventivi = PreventivoCorrente.Id;
            PreventivoStoricoCorrente.Tipo = "C";
            PreventivoStoricoCorrente.TipoContatto = "E"; //vuol dire inserimento effettuato dal gestionale
            // The time set here is only for the page; RegistraContatto stamps it again so the
            // saved time is the moment of registration.
            PreventivoStoricoCorrente.DataOraRegistrazione = DateTime.Now;
            InfoPage.CambiaPage<UCPrenotazioniPreventiviContatto>(ListaUC,this);
        }

        internal void RegistraContatto()
        {
            // A non-zero Id marks a contact that is already saved, so the user must confirm before
            // going on.
            if( PreventivoStoricoCorrente.Id!=0)
            {
                // The default button is Yes; answering No leaves the record unsaved and stays on
                // the contact page.
                if (MessageBox.Show("ATTENZIONE! Contatto già registrato! Continuando verrà inserito un nuovo contatto! Vuoi continuare?", InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
            }
            PreventivoStoricoCorrente.DataOraRegistrazione = DateTime.Now;
            provider.RegistraContatto(PreventivoStoricoCorrente,PreventivoCorrente);
            // The quotes are reloaded after saving so the list page shown next includes the
            // change.
            GetPreventivi();
            InfoPage.CambiaPage<UCPrenotazioniPreventivi>(ListaUC,this);
        }

        internal void StoricoPreventivo()
        {
            // The history is read before the page switch so the history page binds to the fresh
            // list.
            ListaStoricoPreventivo = provider.GetStoricoPreventivo(PreventivoCorrente.Id);
            InfoPage.CambiaPage<UCPrenotazioniPreventiviStorico>(ListaUC, this);
        }

        internal void ModificaContatto(Preventivistorico storico)
        {
            // The record passed in becomes the edited one; if its Id is non-zero, RegistraContatto
            // asks for confirmation before saving it.
            PreventivoStoricoCorrente = storico;
            InfoPage.CambiaPage<UCPrenotazioniPreventiviContatto>(ListaUC, this);
        }

        internal void ModificaRigoServizi()
        {
            // Keeps the selected row so a cancelled dialog restores the selection; ShowDialog
            // returns bool?, and only an explicit false counts as cancel, so null goes to the
            // recompute branch.
            PrezziPreventivi savePreventiviCorrente = PrezziPreventiviCorrente;
            WPFPreventiviServizi finestra = new WPFPreventiviServizi(this);
            if (finestra.ShowDialog() == false)
            { //annullamento
                PrezziPreventiviCorrente = savePreventiviCorrente;
            }
            else
            {
                CalcolaTotalePreventivo();
             }            
        }

        internal void ModificaRigoRisorse()
        {
            // Same save-and-restore of the selection as ModificaRigoServizi, with the resources
            // window.
            PrezziPreventivi savePreventiviCorrente = PrezziPreventiviCorrente;
            WPFPreventiviRisorse finestra = new WPFPreventiviRisorse(this);
            if (finestra.ShowDialog() == false)
            { //annullamento
                PrezziPreventiviCorrente = savePreventiviCorrente;
            }
            else
            {
                CalcolaTotalePreventivo();
            }
        }

        internal void CambioStatoPreventivo()
        {
            PreventivoStoricoCorrente = new Preventivistorico();
            PreventivoStoricoCorrente.IdPreventivi = PreventivoCorrente.Id;
            PreventivoStoricoCorrente.Tipo = "S";
            // Starts empty so an unknown state shows a page with no choices and leaves
            // StatoSuccessivo unset.
            ListaCambiStato = new ObservableCollection<Tabelle>();
            // Allowed moves: A to any other code in ListaStatoPreventivoFiltro (C preselected), S
            // to A or C (A preselected), C and P back to A only.
            switch (PreventivoCorrente.Stato)
            {
                case "A":
                    ListaCambiStato = new ObservableCollection<Tabelle>(ListaStatoPreventivoFiltro.Where(x => x.Codice != "A"));
                    PreventivoStoricoCorrente.StatoSuccessivo = "C";
                break;
                case "S":
                        ListaCambiStato = new ObservableCollection<Tabelle>(ListaStatoPreventivoFiltro.Where(x=>x.Codice=="A" || x.Codice == "C"));
                        PreventivoStoricoCorrente.StatoSuccessivo = "A";
                break;
                case "C":
                case "P":
                        ListaCambiStato = new ObservableCollection<Tabelle>(ListaStatoPreventivoFiltro.Where(x => x.Codice == "A") );
                        PreventivoStoricoCorrente.StatoSuccessivo = "A";
                break;
                default:
                break;
            }

            PreventivoStoricoCorrente.DataOraRegistrazione = DateTime.Now;
            InfoPage.CambiaPage<UCPrenotazioniPreventiviCambioStato>(ListaUC, this);

        }

        internal void RegistraCambioStato()
        {
            // A move to the state the quote already has, e.g. A to A, is refused and nothing is
            // saved.
            if(PreventivoStoricoCorrente.StatoSuccessivo == PreventivoCorrente.Stato)
            {
                MessageBox.Show("Cambio stato incoerente!",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);
                return;
            }
            PreventivoStoricoCorrente.DataOraRegistrazione = DateTime.Now;
            provider.RegistraCambioStato(PreventivoStoricoCorrente,PreventivoCorrente);
            GetPreventivi();
            InfoPage.CambiaPage<UCPrenotazioniPreventivi>(ListaUC, this);
        }

        internal void EmailPreventivo()
        {
            // Modal, so this method returns only after the email window closes.
            WPFPreventiviEmail win = new WPFPreventiviEmail(this);
            win.ShowDialog();
        }

        public void PrecontoPreventivo()
        {
            // Without a linked customer no pre-bill is produced.
            if (PreventivoCorrente.AnagraficaCliente == null) return;
            ObservableCollection<LibreriaModelStampe.Model.ContiHotel> ListaStampaConti = new ObservableCollection<LibreriaModelStampe.Model.ContiHotel>();
            LibreriaModelStampe.Model.ContiHotel ch = new LibreriaModelStampe.Model.ContiHotel();
            ch.swFinestra = true;
            IntestaDocumentoPreventivo(ch);
            // k is the two-digit suffix of the next DescrizioneNN/ImportoNN property; the title
            // uses 01, and because each loop increments before writing, the first row lands on 03,
            // leaving Descrizione02 empty.
            int k = 1;
            ch.Descrizione01 = "Preventivo prenotazione nr." + PreventivoCorrente.Progressivo.ToString();
            k++;

            foreach (PrezziPreventivi dettaglio in PreventivoCorrente.ListaImpegno)
            {
                // Each room row takes two lines: rooms and occupants at k, then the period plus
                // the amount at k+1. For example, the first row writes Descrizione03, then
                // Descrizione04 and Importo04.
                k++;
                decimal Quantita = (decimal)dettaglio.Quantita;
                decimal Prezzo = 0;
                if (dettaglio.Valore.HasValue) Prezzo = dettaglio.Valore.Value;
                string descrizioneCamera = string.Empty;
                // First throws if the row's IdTipologia is not in ListaTipologieCamere; quantity 2
                // reads '2 camere <type>', while quantity 1 gives the singular 'camera'.
                descrizioneCamera = descrizioneCamera + dettaglio.Quantita.ToString() + " camer" + (dettaglio.Quantita == 1 ? "a" : "e") + " " + ListaTipologieCamere.First(x => x.Id == dettaglio.IdTipologia).Descrizione;

                int numbambini = FunzioniNumeriche.ToInt(dettaglio.Infanti) + FunzioniNumeriche.ToInt(dettaglio.Bambini) + FunzioniNumeriche.ToInt(dettaglio.Ragazzi);
                int totpers = FunzioniNumeriche.ToInt(dettaglio.Adulti) + numbambini;

                descrizioneCamera = descrizioneCamera + " per " + totpers.ToString() + " persone";
                // The breakdown appears only when children are present: 2 adults, 1 infant, 1
                // child and 0 teens give 'per 4 persone (di cui 1I, 1B, 0R)'.
                if (numbambini != 0) descrizioneCamera = descrizioneCamera + " (di cui " + dettaglio.Infanti.ToString() + "I, " + dettaglio.Bambini.ToString() + "B, " + dettaglio.Ragazzi.ToString() + "R)";
                // The property name is built from k; GetProperty returns null for a name
                // ContiHotel does not define and SetValue then throws, so the total number of rows
                // is bounded by the numbered properties available.
                ch.GetType().GetProperty("Descrizione" + k.ToString("00")).SetValue(ch, descrizioneCamera, null);
                k++;
                descrizioneCamera = "dal " + dettaglio.DataInizio.ToShortDateString() + " al " + dettaglio.DataFine.ToShortDateString() ;
                ch.GetType().GetProperty("Descrizione" + k.ToString("00")).SetValue(ch, descrizioneCamera, null);
                ch.GetType().GetProperty("Importo" + k.ToString("00")).SetValue(ch, dettaglio.Valore, null);

            }
            foreach (PrezziPreventivi dettaglio in PreventivoCorrente.ListaServizi)
            {
                k++;
                decimal Quantita = (decimal)dettaglio.Quantita;
                decimal Prezzo = 0;
                if (dettaglio.Valore.HasValue) Prezzo = dettaglio.Valore.Value;
                string descrizioneCamera = string.Empty;
                // Builds a fixed-width line: description padded to 30, quantity to 7 and price to
                // 12 with ',' as separator. For example, quantity 2 and price 15.5 give '      2'
                // and '       15,50'. When both are zero the price column stays blank, and First
                // throws if IdServizio has no match in ListaServizi.
                descrizioneCamera = descrizioneCamera + ListaServizi.First(x => x.Id == dettaglio.IdServizio).Descrizione.PadRight(30) + Quantita.ToString("###0").PadLeft(7) +
                    (Quantita==0 && Prezzo==0 ? " ".PadLeft(12) : Prezzo.ToString("#####0.00").Replace('.',',').PadLeft(12));
                
                ch.GetType().GetProperty("Descrizione" + k.ToString("00")).SetValue(ch, descrizioneCamera, null);
                ch.GetType().GetProperty("Importo" + k.ToString("00")).SetValue(ch, dettaglio.Valore, null);

            }
            foreach (PrezziPreventivi dettaglio in PreventivoCorrente.ListaRisorse)
            {
                k++;
                decimal Quantita = (decimal)dettaglio.Quantita;
                decimal Prezzo = 0;
                if (dettaglio.Valore.HasValue) Prezzo = dettaglio.Valore.Value;
                string descrizioneCamera = string.Empty;
                // Same layout as the services, looked up in ListaRisorse by IdRisorsa.
                descrizioneCamera = descrizioneCamera + ListaRisorse.First(x => x.Id == dettaglio.IdRisorsa).Descrizione.PadRight(30) + Quantita.ToString("###0").PadLeft(7) +
                    (Quantita == 0 && Prezzo == 0 ? " ".PadLeft(12) : Prezzo.ToString("#####0.00").Replace('.', ',').PadLeft(12));
                ch.GetType().GetProperty("Descrizione" + k.ToString("00")).SetValue(ch, descrizioneCamera, null);
                ch.GetType().GetProperty("Importo" + k.ToString("00")).SetValue(ch, dettaglio.Valore, null);

            }
            // All three printed totals take PreventivoCorrente.Totale unchanged, not a sum of the
            // printed rows.
            ch.TotaleComplessivo = PreventivoCorrente.Totale;
            ch.TotaleDocumento = PreventivoCorrente.Totale;
            ch.TotaleDaIncassare = PreventivoCorrente.Totale;

            ListaStampaConti.Add(ch);
            ListaStampaConti[0].swFinestra = true;
            if (swStampaPDF)
            {
               // UNC path under the shared folder: server S, share D and quote number 12 give
               // \\S\D\Allegati\Preconto12.PDF.
               string nomefile="\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Allegati\\Preconto" + PreventivoCorrente.Progressivo.ToString() + ".PDF";
                // The print routine is picked by these strings; the PDF variant also receives the
                // file path.
                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaStampaConti, "Hotel.PrecontoHotel", "StampaDocumentoPDF",nomefile);
            }
            else LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaStampaConti, "Hotel.PrecontoHotel", "StampaDocumento");
        }

        private void IntestaDocumentoPreventivo( ContiHotel conto)
        {
            // The heading carries the quote number and today's date, not the quote's own dates.
            conto.IntestazioneDocumento = "Pre-conto prenotazione nr. " + PreventivoCorrente.Progressivo.ToString() + " del "+ DateTime.Today.ToShortDateString() ;
            conto.VisibilitaFincatura = Visibility.Visible;
            conto.VisibilitaImporti = Visibility.Visible;

            GestioneAnagrafica.Model.Anagrafica CCLI = PreventivoCorrente.AnagraficaCliente;
            // With a customer there are three heading lines: name, full legal address, and the
            // municipality built from CAP, comune and località. The tax code and VAT number are
            // added only when non-empty, with 'C.F. ' and 'P.IVA ' prefixes.
            if (CCLI != null)
            {
                conto.Intestazione1 = CCLI.RagionprineVane;
                conto.Intestazione2 = CCLI.IndirizzoLegaleCompleto;
                conto.Intestazione3 = GestioneAnagrafica.Varie.DescrizioneComuneCompleta(CCLI.CapLegale, CCLI.ComuneLegale, CCLI.LocalitaLegale);

                if (!string.IsNullOrEmpty(CCLI.CodiceFiscale)) conto.CodiceFiscale = "C.F. " + CCLI.CodiceFiscale;
                if (!string.IsNullOrEmpty(CCLI.PartitaIva)) conto.PartitaIVA = "P.IVA " + CCLI.PartitaIva;
            }
            else conto.Intestazione1 = PreventivoCorrente.Descrizione; //in questo caso riporta la descrizione che ha il cliente al posto della ragione sociale/cognome+nome
            // The stay dates are the start and end of the quote itself.
            conto.DataArrivo = PreventivoCorrente.DataInizio;
            conto.DataPartenza = PreventivoCorrente.DataFine;

        }
    }
}
