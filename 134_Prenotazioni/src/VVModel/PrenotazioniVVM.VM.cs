/*
 * Holds the editing actions of the booking view-model for deposit texts, deposits, account
 * definitions, resources and discounts, plus the steps that store the fiscal receipt data. Most
 * editors follow one pattern: an Aggiungi or Modifica method loads a Corrente property and sets
 * swAggiornamento or an enable flag, and the matching Aggiorna or Cancella method writes it back.
 * They then clear the Corrente property and reset the flag. Definitions and resources are edited
 * as clones and merged back into DettaglioCorrente, while deposit texts and discounts are edited
 * in place. Writes to the booking set ItemCorrente.swModificato.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using Libreria;
using Prenotazioni.Model;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        internal void RichiamoTestiAcconti()
        {
            // Editing stays disabled until AggiungiTestoAcconto or ModificaTestoAcconto is called,
            // and the list is reloaded from the "TXTACC" parameter table each time the page opens.
            AbilitaModificaTestoAcconto = false;
            ListaTestiAcconti = Libreria.TabellaParametri.LetturaTabella<TestiAcconti>("TXTACC", new TestiAcconti());

            // The management frame shows one control at a time, so it is emptied before the texts
            // control is added.
            UCPrenotazioniAccontiGestioneTesti uc = new UCPrenotazioniAccontiGestioneTesti(this);
            FrameGestione.Children.Clear();
            FrameGestione.Children.Add(uc);
            TestoAccontoCorrente = null;
        }
        internal void AggiungiTestoAcconto()
        {
            // A new record is only held in TestoAccontoCorrente; nothing is stored until
            // AggiornaTestoAcconto runs.
            TestoAccontoCorrente = new TestiAcconti();
            TestoAccontoCorrente.Codice = "";
            AbilitaModificaTestoAcconto = true;
        }
        internal void ModificaTestoAcconto(TestiAcconti item)
        {
            // The selected row itself is edited, not a clone, so changes show in the list even if
            // they are never saved.
            TestoAccontoCorrente = item;
            AbilitaModificaTestoAcconto = true;
        }
        internal void AggiornaTestoAcconto()
        {
            // A record missing either its description or its text is silently not saved, and the
            // editor stays open.
            if (string.IsNullOrEmpty(TestoAccontoCorrente.Descrizione) || string.IsNullOrEmpty(TestoAccontoCorrente.Testo))
                return;
            Libreria.TabellaParametri.AggiornaTabella<TestiAcconti>(TestoAccontoCorrente, "TXTACC");
            
            //aggiorna
            TestoAccontoCorrente = null;
            AbilitaModificaTestoAcconto = false;
            // The list is re-read from the table after saving so it shows the stored state.
            ListaTestiAcconti = Libreria.TabellaParametri.LetturaTabella<TestiAcconti>("TXTACC", new TestiAcconti());
        }
        internal void CancellaTestoAcconto()
        {
            // Requires TestoAccontoCorrente to be set, since its Id is read without a check.
            Libreria.TabellaParametri.CancellaTabella(TestoAccontoCorrente.Id);
            TestoAccontoCorrente = null;
            AbilitaModificaTestoAcconto = false;
            ListaTestiAcconti = Libreria.TabellaParametri.LetturaTabella<TestiAcconti>("TXTACC", new TestiAcconti());
        }

        private void AggiornaDatiRT(Cassa cassa)
        {
            // Runs only when a receipt number came back; with no response or an empty number
            // nothing is written.
            if (RispostaRT != null && !string.IsNullOrEmpty(RispostaRT.NrScontrino))
            {
                // The RT data is written first, then read back as a record so the PDF options can
                // be added and written again.
                LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT("H", cassa.Id, cassa.DataDocumento, (int)cassa.Sezionale, RispostaRT);

                //stampa pdf
                Libreria.Model.datirt rt = LibreriaStampe.RegistratoreCassa.DatiRT.LeggiRT("H", cassa.Id);
                rt.swStampaPdf = swPdf;
                rt.IndirizzoEmail = EmailPdf;
                // A response without swPdf overrides the user's choice, so no PDF is printed and
                // no email address is kept.
                if (!RispostaRT.swPdf)
                {
                    rt.swStampaPdf = false;
                    rt.IndirizzoEmail = string.Empty;
                }
                LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT(rt);
            }
        }
        private void AcquisisciDatiScontrino(Cassa cassa, System.Collections.ObjectModel.ObservableCollection<LibreriaModelStampe.Model.ContiHotel> listaconti)
        {
            // Unlike AggiornaDatiRT there is no null check here, so RispostaRT must already be set
            // by the caller.
            if (!string.IsNullOrEmpty(RispostaRT.NrScontrino))
            {
                // Convert.ToInt32 throws on a non-numeric receipt or closure number.
                cassa.NumeroScontrino = Convert.ToInt32(RispostaRT.NrScontrino);
                cassa.NumeroChiusuraRegCassa = Convert.ToInt32(RispostaRT.NrChiusura);
                cassa.MatricolaRegCassa = RispostaRT.Matricola;
                // For example, receipt "15", closure "203" and serial "X9" give "15-203-X9", which
                // is also stamped on every account in listaconti.
                cassa.NumeroFiscale = RispostaRT.NrScontrino + "-" + RispostaRT.NrChiusura + "-" + RispostaRT.Matricola;
                foreach (var item in listaconti)
                    item.Scontrino = cassa.NumeroFiscale;
            }
        }

        private void AbortisciConto(Cassa cassa)
        {

        }

        internal void ModificaAcconto(Prenotazioniacconti prenotazioniacconti)
        {
            AccontoCorrente = prenotazioniacconti;
            // The detail list is copied into a new collection so the blank first entry inserted
            // next does not change the booking's own list.
            ListaDettaglioAcconti = new ObservableCollection<Prenotazionidettaglio>(ItemCorrente.ListaDettaglio);
            ListaDettaglioAcconti.Insert(0, new Prenotazionidettaglio() { Descrizione = "" });
            ListaTestiAcconti = null;
            // A deposit with an open item for its IdCassa is shown as suspended; GetPartita must
            // return an object, since its Id is read directly.
            if (Libreria.PartiteAperte.GetPartita(AccontoCorrente.IdCassa, "H").Id != 0)
                AccontoCorrente.swSospeso = true;

            UCPrenotazioniAccontiGestione uc = new UCPrenotazioniAccontiGestione(this);
            // An existing deposit opens with text, payment and suspended fields locked, so only
            // the other fields can be changed.
            uc.txtTesto.IsEnabled = false;
            uc.cmbPagamento.IsEnabled = false;
            uc.chkSospeso.IsEnabled = false;
            FrameGestione.Children.Clear();
            FrameGestione.Children.Add(uc);
        }
        internal void CancellaAcconto()
        {
            // Only a deposit with a non-zero IdCassa is removed from the booking's list before the
            // page is closed.
            if (AccontoCorrente.IdCassa != 0)
                ItemCorrente.ListaAcconti.Remove(AccontoCorrente);
            EsciPageAccontiGestione();
        }

        internal void AggiungiDefinizione()
        {
            // The new definition gets the next account number, e.g. with 2 accounts already
            // defined it becomes account 3, charged as "C".
            DefinizioneCorrente = new Prenotazioniconti();
            LRepartiGestioneCombo = new ObservableRepartiList();
            DefinizioneCorrente.Conto = (byte)(DettaglioCorrente.ListaConti.Count() + 1);
            DefinizioneCorrente.Addebito = "C";
            // The combo holds the same reparto objects as ListaRepartiCompleta, so their
            // IsSelected flags are cleared first to drop selections left by an earlier edit.
            foreach (var item in ListaRepartiCompleta)
            {
                item.IsSelected = false;
                LRepartiGestioneCombo.Add(item);
            }

            swAggiornamento = true;
        }
        internal void ModificaDefinizione(Prenotazioniconti prenotazioniconti)
        {
            // A clone is edited, so the stored definition changes only when AggiornaDefinizione
            // replaces it.
            DefinizioneCorrente = (Prenotazioniconti)prenotazioniconti.Clone();
            LRepartiGestioneCombo = new ObservableRepartiList();
            foreach (var item in ListaRepartiCompleta)
            {
                item.IsSelected = false;
                LRepartiGestioneCombo.Add(item);
            }
            foreach (var itempcr in DefinizioneCorrente.ListaReparti)
            {
                // First throws if a linked reparto is no longer in ListaRepartiCompleta.
                var reparto = LRepartiGestioneCombo.First(x => x.Id == itempcr.IdReparto);
                reparto.IsSelected = true;
            }

            swAggiornamento = true;
        }
        internal void AggiornaDefinizione()
        {
            // At least one selected reparto is required; otherwise an error is shown and nothing
            // is saved.
            if (LRepartiGestioneCombo.Where(x => x.IsSelected == true).Count() == 0)
            {
                MessageBox.Show("Selezionare almeno un reparto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Links and the readable label are rebuilt from the current selection, e.g. selecting
            // two reparti described "Rooms" and "Bar" gives Reparti "Rooms+Bar".
            DefinizioneCorrente.ListaReparti = new ObservableCollection<Prenotazionicontireparti>();
            DefinizioneCorrente.Reparti = string.Empty;
            foreach (var itemr in LRepartiGestioneCombo.Where(x => x.IsSelected == true))
            {
                Prenotazionicontireparti r = new Prenotazionicontireparti();
                r.IdPrenotazioniConti = DefinizioneCorrente.Id;
                r.IdReparto = itemr.Id;
                if (!string.IsNullOrEmpty(DefinizioneCorrente.Reparti))
                    DefinizioneCorrente.Reparti += "+";
                DefinizioneCorrente.Reparti += itemr.Descrizione;
                DefinizioneCorrente.ListaReparti.Add(r);
            }
            // Definitions are matched by account number: an existing one with the same Conto is
            // replaced in place, otherwise the definition is appended.
            var prenotazioniconti = DettaglioCorrente.ListaConti.FirstOrDefault(x => x.Conto == DefinizioneCorrente.Conto);
            if (prenotazioniconti != null)
            {
                var indice = DettaglioCorrente.ListaConti.IndexOf(prenotazioniconti);
                DettaglioCorrente.ListaConti[indice] = DefinizioneCorrente.Clone() as Prenotazioniconti;
            }
            else
                DettaglioCorrente.ListaConti.Add(DefinizioneCorrente.Clone() as Prenotazioniconti);
            DefinizioneCorrente = null;
            swAggiornamento = false;
            ItemCorrente.swModificato = true;
        }
        internal void CancellaDefinizione()
        {
            // Removes the definition with the same account number; the numbers of the remaining
            // accounts are left as they are.
            var prenotazioniconti = DettaglioCorrente.ListaConti.FirstOrDefault(x => x.Conto == DefinizioneCorrente.Conto);
            if (prenotazioniconti != null)
                DettaglioCorrente.ListaConti.Remove(prenotazioniconti);
            DefinizioneCorrente = null;
            swAggiornamento = false;
            ItemCorrente.swModificato = true;
        }
        internal void DefinizioneStandard()
        {
            WPFPrenotazioniDefinizioniStandard prenotazioniDefinizioniStandard = new WPFPrenotazioniDefinizioniStandard(ListaDefinizioniStandard);
            // With more than one detail, the dialog starts with the all-details option set; the
            // user's final choice is read back after it closes.
            if (ItemCorrente.ListaDettaglio.Count() > 1)
                prenotazioniDefinizioniStandard.swTuttiDettagli = true;
            var risposta = prenotazioniDefinizioniStandard.ShowDialog();
            // An empty answer means the dialog was cancelled and nothing changes.
            if (string.IsNullOrEmpty(risposta))
                return;
            AggiornaDefinizioneStandard(DettaglioCorrente, risposta);
            //è stata selezionata l'opzione tutti i dettagli
            if (prenotazioniDefinizioniStandard.swTuttiDettagli)
            {
                // DettaglioCorrente is updated first and, if it belongs to ListaDettaglio, again
                // here with the same result, since each call rebuilds the list from scratch.
                foreach (var item in ItemCorrente.ListaDettaglio)
                {
                    AggiornaDefinizioneStandard(item, risposta);
                }
            }
        }
        internal void AggiornaDefinizioneStandard(Prenotazionidettaglio dettaglio, string selezione)
        {
            // Any accounts the detail already had are discarded and replaced by the chosen layout.
            dettaglio.ListaConti = new ObservableCollection<Prenotazioniconti>();
            Prenotazioniconti pconto1 = new Prenotazioniconti() { Conto = 1, Addebito = "C", ListaReparti = new ObservableCollection<Prenotazionicontireparti>() };
            Prenotazioniconti pconto2 = new Prenotazioniconti() { Conto = 2, Addebito = "C", ListaReparti = new ObservableCollection<Prenotazionicontireparti>() };
            // The rooms reparto is the first with TipoProduzione 1 and the services reparto the
            // first with TipoProduzione 4; First throws if either is missing.
            var repartocamere = ListaRepartiCompleta.First(x => x.TipoProduzione == 1);
            var repartoservizi = ListaRepartiCompleta.First(x => x.TipoProduzione == 4);
            Prenotazionicontireparti pcrc = new Prenotazionicontireparti() { IdReparto = repartocamere.Id };
            Prenotazionicontireparti pcrs = new Prenotazionicontireparti() { IdReparto = repartoservizi.Id };

            // The same pcrc and pcrs link objects are used for each account in a case, so in "AE"
            // both accounts share the pcrs instance. An unknown code leaves the detail with no
            // accounts.
            switch (selezione)
            {
                // One account holding both reparti, charged as "C".
                case "CU":
                    pconto1.ListaReparti.Add(pcrc);
                    pconto1.ListaReparti.Add(pcrs);
                    pconto1.Reparti = repartocamere.Descrizione + "+" + repartoservizi.Descrizione;
                    dettaglio.ListaConti.Add(pconto1);
                    break;
                // Two accounts, both charged as "C": account 1 for rooms and account 2 for
                // services.
                case "CS":
                    pconto1.ListaReparti.Add(pcrc);
                    pconto1.Reparti = repartocamere.Descrizione;
                    dettaglio.ListaConti.Add(pconto1);
                    pconto2.ListaReparti.Add(pcrs);
                    pconto2.Reparti = repartoservizi.Descrizione;
                    dettaglio.ListaConti.Add(pconto2);
                    break;
                // Same split as "CS", but the rooms account is charged as "A".
                case "CA":
                    pconto1.ListaReparti.Add(pcrc);
                    pconto1.Addebito = "A";
                    pconto1.Reparti = repartocamere.Descrizione;
                    dettaglio.ListaConti.Add(pconto1);
                    pconto2.ListaReparti.Add(pcrs);
                    pconto2.Reparti = repartoservizi.Descrizione;
                    dettaglio.ListaConti.Add(pconto2);
                    break;
                // Account 1 holds both reparti charged as "A", and account 2 holds services
                // charged as "C".
                case "AE":
                    pconto1.ListaReparti.Add(pcrc);
                    pconto1.ListaReparti.Add(pcrs);
                    pconto1.Addebito = "A";
                    pconto1.Reparti = repartocamere.Descrizione + "+" + repartoservizi.Descrizione;
                    dettaglio.ListaConti.Add(pconto1);
                    pconto2.ListaReparti.Add(pcrs);
                    pconto2.Reparti = repartoservizi.Descrizione;
                    dettaglio.ListaConti.Add(pconto2);
                    break;
                // Like "CU" but charged as "A".
                case "FC":
                    pconto1.ListaReparti.Add(pcrc);
                    pconto1.ListaReparti.Add(pcrs);
                    pconto1.Addebito = "A";
                    pconto1.Reparti = repartocamere.Descrizione + "+" + repartoservizi.Descrizione;
                    dettaglio.ListaConti.Add(pconto1);
                    break;
            }
        }

        internal bool AggiungiRisorsa()
        {
            RisorsaCorrente = new Prenotazioni.Model.Prenotazionirisorse();
            // The default room is used only once and then cleared, so later new resources start
            // without it.
            if (IdSalaDefault != null)
            {
                RisorsaCorrente.IdRisorsa = IdSalaDefault.Value;
                IdSalaDefault = null;
            }
            // A new resource starts with the booking's own start and end dates.
            RisorsaCorrente.DataInizio = ItemCorrente.DataInizio;
            RisorsaCorrente.DataFine = ItemCorrente.DataFine;
            swAggiornamento = true;
            return true;
        }
        internal void ModificaRisorsa(Prenotazioni.Model.Prenotazionirisorse prenotazionirisorse)
        {
            // CaricaListaPDA is called with the original item before the clone is made.
            CaricaListaPDA(prenotazionirisorse);
            RisorsaCorrente = (Prenotazioni.Model.Prenotazionirisorse)prenotazionirisorse.Clone();
            // The code is looked up in ListaRisorse; First throws if the resource id is not there.
            RisorsaCorrente.CodiceRisorsa = ListaRisorse.First(x => x.Id == prenotazionirisorse.IdRisorsa).Codice;
            swAggiornamento = true;
        }
        internal void AggiornaRisorsa()
        {
            if (RisorsaCorrente.DataInizio.IsNullOrZero())
            {
                MessageBox.Show("Data iniziale non valida", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // The end date must be set and not earlier than the start; an equal start and end is
            // accepted.
            if (RisorsaCorrente.DataFine.IsNullOrZero() || RisorsaCorrente.DataFine < RisorsaCorrente.DataInizio)
            {
                MessageBox.Show("Data finale non valida", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The availability check runs only when charge points are set and only for the listed
            // license codes or a database whose name contains the given text.
            if (RisorsaCorrente.IdPuntiAddebito != null &&
                (InfoGlobali.LicenzaUso == "188" || InfoGlobali.LicenzaUso == "201" || InfoGlobali.LicenzaUso == "862" ||
                InfoGlobali.DatabaseCorrente.ToUpper().Contains("RENRILOR")))
            {
                if (provider.ControlloDisponibilitaRisorse(RisorsaCorrente, ItemCorrente.Id) == false)
                {
                    System.Windows.MessageBox.Show("Non disponibile!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;                    
                }
            }

            // Resources are matched by CodiceHash: a match is replaced with a clone, otherwise a
            // clone is appended.
            var item = DettaglioCorrente.ListaRisorse.FirstOrDefault(x => x.CodiceHash == RisorsaCorrente.CodiceHash);
            if (item != null)
            {
                var indice = DettaglioCorrente.ListaRisorse.IndexOf(item);
                DettaglioCorrente.ListaRisorse[indice] = RisorsaCorrente.Clone() as Prenotazioni.Model.Prenotazionirisorse;
            }
            else
            {
                item = RisorsaCorrente.Clone() as Prenotazioni.Model.Prenotazionirisorse;
                DettaglioCorrente.ListaRisorse.Add(item);
            }
            var iReparto = ListaRisorse.FirstOrDefault(z => z.Id == RisorsaCorrente.IdRisorsa).IdReparto;
            // With no production reparto the resource is still saved, but no charges are built and
            // the user is only informed.
            if (iReparto.IsNullOrZero())
                MessageBox.Show("Manca il reparto di produzione nella risorsa. Non sarà possibile generare gli addebiti per effettuare il conto.",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            else
            {
                // Charges are rebuilt only when there are adults or children; with both counts
                // empty, existing "B" charges are kept.
                if (!RisorsaCorrente.NumeroAdulti.IsNullOrZero() || !RisorsaCorrente.NumeroBambini.IsNullOrZero())
                {
                    RisorsaAddebitoCorrente = new Prenotazioni.Model.Prenotazionirisorseaddebito();
                    // The default adult and child services come from DatiGeneraliHotel, and the
                    // dialog opened next can work on them before the charges are built.
                    if (!DatiGeneraliHotel.IdAddebitoEventoAdulto.IsNullOrZero())
                        RisorsaAddebitoCorrente.ServizioAdulto = ListaServizi.FirstOrDefault(z => z.Id == DatiGeneraliHotel.IdAddebitoEventoAdulto);
                    if (!DatiGeneraliHotel.IdAddebitoEventoBambino.IsNullOrZero())
                        RisorsaAddebitoCorrente.ServizioBambino = ListaServizi.FirstOrDefault(z => z.Id == DatiGeneraliHotel.IdAddebitoEventoBambino);
                    var wpfPrenotazioniDettagliRisorse = new WPFPrenotazioniDettagliRisorse(this);
                    wpfPrenotazioniDettagliRisorse.ShowDialog();

                    //elimina vecchia gestione
                    DettaglioCorrente.ListaAddebiti = new ObservableCollection<Prenotazioniaddebiti>(DettaglioCorrente.ListaAddebiti.Where(z => z.TipoAddebito != "B"));
                    //servizio adulti
                    if (RisorsaAddebitoCorrente.ServizioAdulto != null && !RisorsaCorrente.PrezzoAdulti.IsNullOrZero() &&  !RisorsaCorrente.NumeroAdulti.IsNullOrZero())
                    {
                        AddebitoCorrente = new Prenotazioniaddebiti();
                        AddebitoCorrente.Servizio = RisorsaAddebitoCorrente.ServizioAdulto;
                        AddebitoCorrente.IdServizio = RisorsaAddebitoCorrente.ServizioAdulto.Id;
                        AddebitoCorrente.DataInizio = RisorsaCorrente.DataInizio.Value;
                        AddebitoCorrente.DataFine = RisorsaCorrente.DataFine.Value;
                        AddebitoCorrente.Valore = RisorsaCorrente.PrezzoAdulti.Value;
                        AddebitoCorrente.Quantita = RisorsaCorrente.NumeroAdulti.Value;
                        AddebitoCorrente.IdReparto = iReparto.Value;
                        AddebitoCorrente.Addebito = "C";
                        AddebitoCorrente.TipoAddebito = "B";
                        DettaglioCorrente.ListaAddebiti.Add(AddebitoCorrente);
                    }
                    //servizio bambini
                    if (RisorsaAddebitoCorrente.ServizioBambino != null && !RisorsaCorrente.PrezzoBambini.IsNullOrZero() && !RisorsaCorrente.NumeroBambini.IsNullOrZero())
                    {
                        AddebitoCorrente = new Prenotazioniaddebiti();
                        AddebitoCorrente.Servizio = RisorsaAddebitoCorrente.ServizioBambino;
                        AddebitoCorrente.IdServizio = RisorsaAddebitoCorrente.ServizioBambino.Id;
                        AddebitoCorrente.DataInizio = RisorsaCorrente.DataInizio.Value;
                        AddebitoCorrente.DataFine = RisorsaCorrente.DataFine.Value;
                        AddebitoCorrente.Valore = RisorsaCorrente.PrezzoBambini.Value;
                        AddebitoCorrente.Quantita = RisorsaCorrente.NumeroBambini.Value;
                        AddebitoCorrente.IdReparto = iReparto.Value;
                        AddebitoCorrente.Addebito = "C";
                        AddebitoCorrente.TipoAddebito = "B";
                        DettaglioCorrente.ListaAddebiti.Add(AddebitoCorrente);
                    }
                }
            }
            RisorsaCorrente = null;
            swAggiornamento = false;
            ItemCorrente.swModificato = true;
        }
        internal void CancellaRisorsa()
        {
            // The resource is removed by CodiceHash; charges already built from it stay in
            // ListaAddebiti.
            var item = DettaglioCorrente.ListaRisorse.FirstOrDefault(x => x.CodiceHash == RisorsaCorrente.CodiceHash);
            if (item != null)
            {
                DettaglioCorrente.ListaRisorse.Remove(item);
            }
            RisorsaCorrente = null;
            swAggiornamento = false;
            ItemCorrente.swModificato = true;
        }

        internal void AggiungiSconto()
        {
            ScontoCorrente = new Prenotazionisconti();
            // A new discount starts on the detail's arrival date.
            ScontoCorrente.DataInizio = DettaglioCorrente.DataArrivo;
            swAggiornamento = true;
        }
        internal void ModificaSconto(Prenotazionisconti prenotazionisconti)
        {
            // The discount is edited in place, not as a clone, so changes apply to the listed item
            // at once.
            ScontoCorrente = prenotazionisconti;
            swAggiornamento = true;
        }
    }
}
