/*
 * Moves rooms and guests within a booking and works out how one discount line changes a charge.
 * SpostamentiAltroDettaglio prepares the list of target details and each room's guest names.
 * ConfermaSpostamentiDettaglio then checks the choice, has the provider move the selected rooms
 * and their charges, reloads the booking, releases its table lock and reopens it.
 * SelezionaOspitiSpostamento fills the guest rows and candidate rooms that
 * ConfermaSpostamentiOspiti checks for a gap-free date chain before rewriting each selected
 * guest's arrival room and change list in memory. The flows share view-model state:
 * DettaglioCorrente, ItemCorrente, RisorsaCorrente, ListaRooming, ListaCamereCambio,
 * ListaDettaglioSpostamenti and the FrameDettaglio host.
 */
using Controlli;
using Libreria;
using LibreriaHotel.Model;
using LibreriaWS;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Lock = Libreria.Lock;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM
    {
        /// <summary>
        /// Returns the running amount after applying one discount line, starting from
        /// scontatoprima. It returns that amount unchanged when the department, guest threshold,
        /// date window or guest-number type does not match. scontoevidenziato grows only for
        /// discounts whose swEvidenzaPrezzi is false.
        /// </summary>
        private decimal CalcolaSconto(Prenotazionisconti item, Model.Addebiti addebito, int ospite, int idsoggiorno, int idextra, decimal scontatoprima, ref decimal scontoevidenziato, bool swarrotondasconto)
        {
            decimal scontato = scontatoprima;

            // Matches the discount's department directly, or bridator extra-department on charges that
            // are not the stay department, so an extras discount never touches the room charge.
            if (item.Sconto.IdReparto == addebito.IdReparto || (addebito.IdReparto != idsoggiorno && item.Sconto.IdReparto == idextra))
            {
                // A null or zero Ospite threshold or DataFine means no limit on that side.
                // Otherwise the guest number must reach the threshold and the delivery date must
                // fall within DataInizio..DataFine inclusive. DataInizio is always checked.
                if ((FunzioniNumeriche.IsNullOrZero(item.Sconto.Ospite) ? true : ospite >= item.Sconto.Ospite) &&
                    addebito.DataErogazione >= item.DataInizio && (FunzioniNumeriche.IsNullOrZero(item.DataFine) ? true : addebito.DataErogazione <= item.DataFine))
                {
                    bool swapplica = false;

                    // Codes "1" to "9" tie the discount to exactly that guest number: "2" applies
                    // only when ospite is 2. Any other code applies to every guest.
                    switch (item.TipoAddebito)
                    {
                        case "1":
                        case "2":
                        case "3":
                        case "4":
                        case "5":
                        case "6":
                        case "7":
                        case "8":
                        case "9":
                            if (ospite.ToString("0") == item.TipoAddebito)
                                swapplica = true;
                            break;
                        default:
                            swapplica = true;
                            break;
                    }

                    if (swapplica)
                    {
                        switch (item.Sconto.Tipo)
                        {
                            // A fixed amount is subtracted from the running total.
                            case "I":
                                scontato -= item.Valore;
                                if (item.Sconto.swEvidenzaPrezzi == false)
                                    scontoevidenziato += item.Valore;
                                break;
                            // A surcharge is added both to the charge's own Valore and to the
                            // running total, and it never counts toward scontoevidenziato.
                            case "S":
                                addebito.Valore += item.Valore;
                                scontato += item.Valore;
                                break;
                            // Percentage discounts, and any unrecognised type, fall here.
                            case "P":
                            default:

                                // With swarrotondasconto the discount amount is rounded to 2
                                // decimals before subtracting. Otherwise the discounted result
                                // itself is rounded. For example, 33.335 at 10% gives 33.335 -
                                // 3.33 = 30.005 here, but 30.0015 rounded to 30.00 on the other
                                // branch.
                                if (swarrotondasconto)
                                {
                                    scontato -= FunzioniNumeriche.Arrotonda(scontato * item.Valore / 100, 2);

                                    // Because scontato started at scontatoprima, this difference
                                    // is exactly the discount taken in this call.
                                    if (item.Sconto.swEvidenzaPrezzi == false)
                                        scontoevidenziato += (scontatoprima - scontato);
                                }
                                else
                                {
                                    scontato = FunzioniNumeriche.Arrotonda(scontato * (100 - item.Valore) / 100, 2);

                                    if (item.Sconto.swEvidenzaPrezzi == false)
                                        scontoevidenziato += (scontatoprima - scontato);
                                }

                                break;
                        }
                    }
                }
            }
            return scontato;
        }

        /// <summary>
        /// Shows the room-transfer control and offers every other detail of the booking, matched by
        /// CodiceHash, as a target, with selections cleared. Each room of the current detail is
        /// deselected and gets ElencoOspiti rebuilt as the newline-separated names of guests who
        /// arrive in it or change into it.
        /// </summary>
        internal void SpostamentiAltroDettaglio()
        {
            UCPrenotazioniDettaglioSpostamentiDettaglio control = new UCPrenotazioniDettaglioSpostamentiDettaglio(this);

            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(control);

            ListaDettaglioSpostamenti = new ObservableCollection<Prenotazionidettaglio>(ItemCorrente.ListaDettaglio.Where(x => x.CodiceHash != DettaglioCorrente.CodiceHash));

            foreach (Prenotazionidettaglio item in ListaDettaglioSpostamenti)
                item.Selezione = false;

            //risorse
            foreach (Prenotazionirisorse item in DettaglioCorrente.ListaCamere)
            {
                item.Selezione = false;
                item.ElencoOspiti = string.Empty;

                // ListaRooming is replaced on every pass, so after the loop it holds the guests of
                // the last room only.
                ListaRooming = new ObservableCollection<Prenotazionicomponenti>(DettaglioCorrente.ListaComponenti.Where(x => (x.CameraArrivo != null && x.CameraArrivo.CodiceHash == item.CodiceHash) ||
                    x.ListaCambi.FirstOrDefault(y => y.Risorsa.CodiceHash == item.CodiceHash) != null));

                foreach (Prenotazionicomponenti ospite in ListaRooming)
                {
                    // Guests without Anagrafica add no line.
                    if (ospite.Anagrafica != null)
                        item.ElencoOspiti += (!string.IsNullOrEmpty(item.ElencoOspiti) ? Environment.NewLine : string.Empty) + ospite.Anagrafica.RagionprineVane;
                }
            }
        }

        /// <summary>
        /// Moves the selected rooms of the current detail to an existing detail, or to a new one
        /// when swnuovodettaglio is true. Each failed check shows a message and stops before
        /// anything is saved.
        /// </summary>
        internal void ConfermaSpostamentiDettaglio(bool swnuovodettaglio)
        {
            if (DettaglioCorrente.ListaCamere.Where(x => x.Selezione).Count() == 0)
                MessageBox.Show("Selezionare le camere da trasferire ad altro dettaglio!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            else
            {
                if (!swnuovodettaglio)
                {
                    // Exactly one existing target must be selected; zero or several are rejected.
                    if (ListaDettaglioSpostamenti.Where(x => x.Selezione).Count() != 1)
                    {
                        MessageBox.Show("Selezionare il dettaglio di destinazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }

                    //definisce se gli ospiti sono presenti o partiti
                    bool swpresente = false;
                    bool swpartito = false;

                    foreach (Prenotazionirisorse prerisorsa in DettaglioCorrente.ListaCamere.Where(x => x.Selezione))
                    {
                        // Only the first guest found per room decides bridator status, so a room with
                        // mixed guests is judged by that one guest.
                        Prenotazionicomponenti ospite = DettaglioCorrente.ListaComponenti.FirstOrDefault(x => (x.IstanzaCameraArrivo != null && x.IstanzaCameraArrivo.IdPrenotazioniRisorse == prerisorsa.Id) ||
                            x.ListaCambi.FirstOrDefault(y => y.IdPrenotazioniRisorse == prerisorsa.Id) != null);

                        // A guest with swPresente null counts as neither present nor departed.
                        if (ospite != null)
                        {
                            if (ospite.swPresente == true)
                                swpresente = true;

                            if (ospite.swPresente == false)
                                swpartito = true;
                        }
                    }

                    // Present guests can move only to a detail with the same arrival date and a
                    // departure not before the working date. Any departed guest blocks the move
                    // entirely.
                    if (swpresente && DettaglioCorrente.DataArrivo != ListaDettaglioSpostamenti.First(x => x.Selezione).DataArrivo)
                    {
                        MessageBox.Show("Impossibile spostare gli ospiti! Arrivi differenti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }

                    if (swpresente && ListaDettaglioSpostamenti.First(x => x.Selezione).DataPartenza < DatiGeneraliHotel.DataLavoro)
                    {
                        MessageBox.Show("Impossibile spostare gli ospiti! Data partenza precedente ad oggi!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }

                    if (swpartito)
                    {
                        MessageBox.Show("Impossibile spostare gli ospiti partiti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }
                }
                else
                {
                    //nuovo dettaglio
                    InputBox input = new InputBox("Descrizione dettaglio");
                    // Cancelling the dialog or leaving the description empty aborts silently.
                    input.ShowDialog();

                    if (input.DialogResult == false || string.IsNullOrEmpty(input.ValoreStringa))
                        return;

                    // The clone keeps the current detail's header data but gets Id 0 and empty
                    // child lists, so no rooms, guests or charges are duplicated. Selezione true
                    // makes it the target picked by the First(x => x.Selezione) lookups below.
                    Prenotazionidettaglio dettagliospostamenti = DettaglioCorrente.Clone() as Prenotazionidettaglio;
                    dettagliospostamenti.Id = 0;
                    dettagliospostamenti.Selezione = true;
                    dettagliospostamenti.Descrizione = input.ValoreStringa;
                    dettagliospostamenti.ListaTipologie = new ObservableCollection<Prenotazionitipologie>();
                    dettagliospostamenti.ListaComponenti = new ObservableCollection<Prenotazionicomponenti>();
                    dettagliospostamenti.ListaCamere = new ObservableCollection<Prenotazionirisorse>();
                    dettagliospostamenti.ListaRisorse = new ObservableCollection<Prenotazionirisorse>();
                    dettagliospostamenti.ListaAddebiti = new ObservableCollection<Prenotazioniaddebiti>();
                    dettagliospostamenti.ListaSconti = new ObservableCollection<Prenotazionisconti>();
                    dettagliospostamenti.ListaPasti = new ObservableCollection<Prenotazionipasti>();
                    dettagliospostamenti.ListaConti = new ObservableCollection<Prenotazioniconti>();

                    ListaDettaglioSpostamenti.Add(dettagliospostamenti);

                    provider.AggiornaNuovoDettaglio(dettagliospostamenti, DettaglioCorrente);
                }

                // The selected rooms are copied into their own list before the provider call.
                ObservableCollection<Prenotazionirisorse> ListaRisorseDaEliminare = new ObservableCollection<Prenotazionirisorse>(DettaglioCorrente.ListaCamere.Where(x => x.Selezione));

                // Id 0 means the target was just created; bridator saved Id is read back from the
                // booking list by matching hash.
                if (ListaDettaglioSpostamenti.First(x => x.Selezione).Id == 0)
                {
                    Prenotazionidettaglio dettagliospostamenti = ListaDettaglioSpostamenti.First(x => x.Selezione);
                    dettagliospostamenti.Id = ItemCorrente.ListaDettaglio.First(x => x.CodiceHash == dettagliospostamenti.CodiceHash).Id;
                }

                // Receives the rooms to move, the source and target Ids, and both charge lists.
                provider.SpostamentiDettaglio(ListaRisorseDaEliminare, DettaglioCorrente.Id, ListaDettaglioSpostamenti.First(x => x.Selezione).Id,
                    DettaglioCorrente.ListaAddebiti, ListaDettaglioSpostamenti.First(x => x.Selezione).ListaAddebiti);

                //aggiorna
                Model.Prenotazioni prenotazioneaggiornata = provider.GetPrenotazioneById(ItemCorrente.Id);

                // The lock is released only after the refreshed booking has been read, and
                // Modifica then reopens that fresh copy.
                Lock.UnLockTable("Prenotazioni", ItemCorrente.Id);

                Modifica(prenotazioneaggiornata);
            }
        }

        /// <summary>
        /// Prepares the guest-move screen for one room. It lists the room's guests, pads the list
        /// with blank rows, preselects all rows and offers later-starting rooms of the detail as
        /// destinations.
        /// </summary>
        internal void SelezionaOspitiSpostamento(Prenotazionirisorse risorsa)
        {
            RisorsaCorrente = risorsa;

            ListaRooming = new ObservableCollection<Prenotazionicomponenti>(DettaglioCorrente.ListaComponenti.Where(x => (x.CameraArrivo != null && x.CameraArrivo.CodiceHash == risorsa.CodiceHash) ||
                x.ListaCambi.FirstOrDefault(y => y.Risorsa.CodiceHash == risorsa.CodiceHash) != null));

            // Blank components fill the list up to NumeroOspiti, so 1 guest in a room for 3 gives
            // two empty rows. Extra guests beyond NumeroOspiti are kept.
            if (ListaRooming.Count() != risorsa.NumeroOspiti)
            {
                for (int i = ListaRooming.Count(); i < risorsa.NumeroOspiti; i++)
                {
                    ListaRooming.Add(new Prenotazionicomponenti());
                }
            }

            // Every row starts selected and is numbered from 1 in list order.
            int prog = 0;
            foreach (Prenotazionicomponenti item in ListaRooming)
            {
                prog++;
                item.Selezione = true;
                item.Progressivo = prog;
            }

            // Candidates are rooms with a start date different from the detail's arrival, ordered
            // by room code.
            ListaCamereCambio = new ObservableCollection<Prenotazionirisorse>(DettaglioCorrente.ListaCamere.Where(x => x.DataInizio != null && (x.DataInizio != DettaglioCorrente.DataArrivo)).OrderBy(x => x.CodiceRisorsa));

            UCPrenotazioniDettaglioSpostamentiOspiti control = new UCPrenotazioniDettaglioSpostamentiOspiti(this);

            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(control);
        }

        /// <summary>
        /// conferma gli spostamenti dei componenti
        /// </summary>
        internal void ConfermaSpostamentiOspiti()
        {
            // The source room needs an end date for the destination chain to start from.
            if (FunzioniNumeriche.IsNullOrZero(RisorsaCorrente.DataFine))
            {
                MessageBox.Show("Selezionare un'altra risorsa!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (ListaRooming.Where(x => x.Selezione).Count() == 0)
            {
                MessageBox.Show("Selezionare almeno un componente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (ListaCamereCambio.Where(x => x.Selezione).Count() == 0)
            {
                MessageBox.Show("Selezionare almeno una risorsa di destinazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            bool swerrsequenza = false;
            // Sorted by start date, each destination must begin the day after the previous end. If
            // RisorsaCorrente ends on the 10th, the first must start on the 11th. If that one ends
            // on the 13th, the next starts on the 14th.
            ObservableCollection<Prenotazionirisorse> ListaCamereSpostamentoSel = new ObservableCollection<Prenotazionirisorse>(ListaCamereCambio.Where(x => x.Selezione).OrderBy(o => o.DataInizio));

            DateTime? dafine = RisorsaCorrente.DataFine;

            foreach (Prenotazionirisorse item in ListaCamereSpostamentoSel)
            {
                if (dafine != item.DataInizio.Value.AddDays(-1))
                {
                    swerrsequenza = true;
                    break;
                }

                dafine = item.DataFine;
            }

            // A set final end must be the day before the detail's departure: departure on the 16th
            // requires an end on the 15th. A null or zero final end skips this check.
            if (!swerrsequenza && !FunzioniNumeriche.IsNullOrZero(dafine) && dafine != DettaglioCorrente.DataPartenza.AddDays(-1))
                swerrsequenza = true;

            if (swerrsequenza)
            {
                MessageBox.Show("Errore nella sequenza di destinazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            foreach (Prenotazionicomponenti itemc in ListaRooming.Where(x => x.Selezione))
            {
                // Blank padding rows that were selected become new components of the detail, with
                // identity tested by GetHashCode.
                if (DettaglioCorrente.ListaComponenti.FirstOrDefault(x => x.GetHashCode() == itemc.GetHashCode()) == null)
                    DettaglioCorrente.ListaComponenti.Add(itemc);

                // Keeps an existing arrival instance so bridator stored Id survives, creating one only
                // when missing.
                itemc.IstanzaCameraArrivo ??= new Prenotazionicomponentirisorse { Risorsa = RisorsaCorrente };
                itemc.CameraArrivo = RisorsaCorrente;

                // Earlier change entries are kept aside so that a room still in the chain reuses
                // its existing instance. Rooms left out of the new chain drop out of ListaCambi.
                ObservableCollection<Prenotazionicomponentirisorse> ListaCambiSalvata = new ObservableCollection<Prenotazionicomponentirisorse>();

                if (itemc.ListaCambi != null)
                {
                    foreach (Prenotazionicomponentirisorse item in itemc.ListaCambi)
                        ListaCambiSalvata.Add(item);
                }

                itemc.ListaCambi = new ObservableCollection<Prenotazionicomponentirisorse>();

                foreach (Prenotazionirisorse item in ListaCamereSpostamentoSel)
                {
                    Prenotazionicomponentirisorse sposta = ListaCambiSalvata.FirstOrDefault(x => x.Risorsa.CodiceHash == item.CodiceHash);

                    sposta ??= new Prenotazionicomponentirisorse { Risorsa = item };

                    itemc.ListaCambi.Add(sposta);
                }
            }

            // Changes exist only in memory at this point. The flag marks the booking as modified.
            ItemCorrente.swModificato = true;

            //torna al dettaglio
            UCPrenotazioniDettaglioSpostamenti control = new UCPrenotazioniDettaglioSpostamenti(this);

            // Returns to the main transfer control.
            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(control);
        }
    }
}
