/*
 * Manages a hotel bill at the cash desk: pending items (sospesi), deposits (acconti), charges
 * (addebiti), detail lines and the document totals, all held on CassaCorrente. Editing follows a
 * two-step pattern: a Nuovo… or Modifica… call sets a current object (SospesoCorrente,
 * AccontoCorrente, AddebitoCorrente, CassaDettaglioCorrente) and raises its swAbilita… flag, and a
 * later Aggiorna… or Cancella… call commits or discards it and clears the flag. Every change that
 * touches amounts ends with AggiornaTotaleDocumento followed by AggiornaContante, so the document
 * total is recomputed before the cash figures. Charges can also be moved to another bill numbered
 * up to 9, either as a new bill or as one that is still unprinted.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using Conto.DataAccess;
using Conto.Model;
using Libreria;
using System.ComponentModel;
using System.Linq;
using LibreriaWS;
using LibreriaHotel.Model;
using Newtonsoft.Json;
using Main;

namespace Conto.VVModel
{
    public partial class ContoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Starts a new pending item for the remaining cash amount. A deferred document stops here,
        /// and a null swDifferito counts as not deferred. For an "RF" document the user must
        /// confirm, and the default button is No. The new item is not yet in ListaSospesi;
        /// AggiornaSospeso adds it later.
        /// </summary>
        internal void NuovoSospeso()
        {
            // Se il documento è differito NON serve inserire sospesi
            if (CassaCorrente.swDifferito ?? false)
                return;
            // Se il documento è "RF" chiedere conferma
            if (CassaCorrente.TipoDocumento == "RF")
            {
                if (MessageBox.Show("ATTENZIONE! Tipo documento incompatibile con sospeso! Vuoi proseguire?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
            SospesoCorrente = new Partite();
            SospesoCorrente.Importo = ResiduoContante();
            swAbilitaSospeso = true;
        }


        /// <summary>
        /// Discards the item being edited. An item already in ListaSospesi is removed from it,
        /// while a new one that was never added is just dropped. The cash figures are then
        /// recomputed.
        /// </summary>
        internal void CancellaSospeso()
        {
            if (CassaCorrente.ListaSospesi.IndexOf(SospesoCorrente) != -1)
                CassaCorrente.ListaSospesi.Remove(SospesoCorrente);
            swAbilitaSospeso = false;
            AggiornaContante();
            SospesoCorrente = null;
        }



        /// <summary>
        /// Commits the pending item only if it has a customer (Clifor) and a non-zero amount.
        /// Otherwise nothing changes and editing stays enabled. The IndexOf check stops an item
        /// opened through ModificaSospeso, which is already in the list, from being added twice.
        /// </summary>
        internal void AggiornaSospeso()
        {
            if (SospesoCorrente != null && SospesoCorrente.Clifor != null && SospesoCorrente.Importo != 0)
            {
                if (CassaCorrente.ListaSospesi.IndexOf(SospesoCorrente) == -1)
                    CassaCorrente.ListaSospesi.Add(SospesoCorrente);
                swAbilitaSospeso = false;
                AggiornaContante();
                SospesoCorrente = null;
            }
        }


        /// <summary>
        /// Edits the list item itself by reference, so changes apply in place and AggiornaSospeso
        /// finds it already listed.
        /// </summary>
        internal void ModificaSospeso(Partite sospeso)
        {
            SospesoCorrente = sospeso;
            swAbilitaSospeso = true;
        }


        /// <summary>
        /// Holds the deposit by reference, so edits change the instance that is already in
        /// ListaAcconti.
        /// </summary>
        internal void ModificaAcconto(Cassaacconti cassaacconti)
        {
            AccontoCorrente = cassaacconti;
            swAbilitaAcconto = true;
        }



        /// <summary>
        /// Commits a deposit edit. An amount of zero removes the deposit from ListaAcconti. An
        /// amount above Residuo shows an error and returns with editing still open. This method
        /// never adds to the list, so only deposits already in ListaAcconti count in the totals.
        /// </summary>
        internal void AggiornaAcconto()
        {
            if (AccontoCorrente.Importo == 0)
            {
                if (CassaCorrente.ListaAcconti.IndexOf(AccontoCorrente) >= 0)
                    CassaCorrente.ListaAcconti.Remove(AccontoCorrente);
            }
            else
            {
                if (AccontoCorrente.Importo > AccontoCorrente.Residuo)
                {
                    MessageBox.Show("Importo superiore al residuo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }
            AggiornaTotaleDocumento();
            AggiornaContante();
            AccontoCorrente = null;
            swAbilitaAcconto = false;
        }


        /// <summary>
        /// Rebuilds the deposit totals, TotaleDocumento and NettoAPagare. Example:
        /// TotaleComplessivo 500, Sconto 20, an RF deposit 100, another deposit 50, ScontoCassa 10,
        /// CorrispettivoNonPagato null gives Acconto 100, CaparraDeposito 50, TotaleDocumento 380
        /// and NettoAPagare 380-50-10 = 320. With CorrispettivoNonPagato 30, the caparra is not
        /// deducted, so NettoAPagare = 380-10-30 = 340.
        /// </summary>
        private void AggiornaTotaleDocumento()
        {
            // Both fields are reset first, so a sum of zero leaves them null rather than keeping
            // an old value.
            CassaCorrente.Acconto = null;
            CassaCorrente.CaparraDeposito = null;
            // Deposits are grouped by the type of the document they come from: "RF" and "FT" count
            // as Acconto and reduce TotaleDocumento.
            decimal totale = CassaCorrente.ListaAcconti.Where(x => x.CassaAcconto.TipoDocumento == "RF" || x.CassaAcconto.TipoDocumento == "FT")
                .Select(s => s.Importo).Sum();
            if (totale != 0)
                CassaCorrente.Acconto = totale;

            // Every other deposit is a caparra and reduces only NettoAPagare, never
            // TotaleDocumento.
            totale = CassaCorrente.ListaAcconti.Where(x => x.CassaAcconto.TipoDocumento != "RF" && x.CassaAcconto.TipoDocumento != "FT")
                .Select(s => s.Importo).Sum();
            if (totale != 0)
                CassaCorrente.CaparraDeposito = totale;

            CassaCorrente.TotaleDocumento = CassaCorrente.TotaleComplessivo;
            // With a null TotaleComplessivo, TotaleDocumento stays null and NettoAPagare is left
            // as it was.
            if (CassaCorrente.TotaleComplessivo != null)
            {
                if (CassaCorrente.Sconto != null)
                {
                    CassaCorrente.TotaleDocumento = CassaCorrente.TotaleComplessivo - CassaCorrente.Sconto;
                }
                if (CassaCorrente.Acconto != null)
                {
                    CassaCorrente.TotaleDocumento = CassaCorrente.TotaleDocumento - CassaCorrente.Acconto;
                }
                CassaCorrente.NettoAPagare = CassaCorrente.TotaleDocumento;

                // POSSONO ESSERCI SITUAZIONI CHE PRECEDONO QUESTA MODIFICA f2chiusura del conto dove la caparra viene utilizzata
                // prima di stornare il corrispettivo
                // In questo caso, se sono riuscito ad aggiungere la caparra ma il corrispettivo non è pagato
                // NON devo detrarlo

                if (CassaCorrente.CaparraDeposito != null && CassaCorrente.CorrispettivoNonPagato.IsNullOrZero())
                    CassaCorrente.NettoAPagare = CassaCorrente.NettoAPagare - CassaCorrente.CaparraDeposito;

                // ScontoCassa and the unpaid corrispettivo reduce only the net to pay, not the
                // document total.
                if (CassaCorrente.ScontoCassa != null)
                    CassaCorrente.NettoAPagare = CassaCorrente.NettoAPagare - CassaCorrente.ScontoCassa;
                if (CassaCorrente.CorrispettivoNonPagato != null)
                {
                    CassaCorrente.NettoAPagare = CassaCorrente.NettoAPagare - CassaCorrente.CorrispettivoNonPagato;
                }
            }

            // A negative total only raises a warning; the value is kept.
            if (CassaCorrente.TotaleDocumento != null && CassaCorrente.TotaleDocumento < 0)
                MessageBox.Show("Totale documento non corretto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
        }


        /// <summary>
        /// Entry point for callers that need both the document total and the cash figures
        /// refreshed, in that order.
        /// </summary>
        internal void AggiornaTotale()
        {
            AggiornaTotaleDocumento();
            AggiornaContante();
        }


        /// <summary>
        /// Returns whether printing may go on. Bills whose TipoConto is not "D" pass at once. A "D"
        /// bill with no document yet numbered in ListaCassa also passes; otherwise the user must
        /// confirm a partial bill.
        /// </summary>
        internal bool ControlloDefinitivo()
        {
            //Controlli sulla stampa definitiva / parziale
            if (TipoConto != "D")
                return true;
            if (ListaCassa.Where(x => x.NumeroDocumento != 0).Count() == 0)
                return true;

            return RichiestaParziale();
        }

        /// <summary>
        /// Asks with No as the default button. Only on Yes does it tell the provider to switch
        /// ListaCassa to partial and return true.
        /// </summary>
        private bool RichiestaParziale()
        {
            if (MessageBox.Show("Confermi il conto parziale?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return false;

            provider.CambiaParziale(ListaCassa);
            return true;
        }


        /// <summary>
        /// Requires a recipient. It prefills both dates with the working date, takes the room from
        /// the recipient and sets quantity 1. It then opens the charge dialog modally with this
        /// view-model. WPFAddebito is kept so that CaricaRepartiServizio can enable or disable its
        /// department combo.
        /// </summary>
        internal void NuovoAddebito()
        {
            if (CassaCorrente.Destinatario == null)
            {
                MessageBox.Show("Selezionare un destinatario per l'addebito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            AddebitoCorrente = new Addebiti();
            AddebitoCorrente.DataAddebito = DatiGeneraliHotel.DataLavoro;
            AddebitoCorrente.DataErogazione = DatiGeneraliHotel.DataLavoro;
            AddebitoCorrente.Destinatario = CassaCorrente.Destinatario;
            AddebitoCorrente.Camera = CassaCorrente.Destinatario.Camera;
            AddebitoCorrente.Addebito = CassaCorrente.Addebito;
            AddebitoCorrente.Quantita = 1;
            WPFAddebito = new WPFContoAddebito(this);
            WPFAddebito.ShowDialog();
        }

        /// <summary>
        /// Checks recipient, service, department, quantity and delivery date in that order. The
        /// first missing one shows a message and returns false. It then saves through the provider,
        /// and a failed save returns false before any list is touched.
        /// </summary>
        internal bool AggiornaAddebito()
        {
            if (AddebitoCorrente.Destinatario == null)
            {
                MessageBox.Show("Manca destinatario servizio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            if (AddebitoCorrente.Servizio == null)
            {
                MessageBox.Show("Manca il servizio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            if (AddebitoCorrente.Reparto == null)
            {
                MessageBox.Show("Manca il reparto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            if (AddebitoCorrente.Quantita == 0)
            {
                MessageBox.Show("Manca la quantità", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            if (AddebitoCorrente.DataErogazione == null)
            {
                MessageBox.Show("Manca la data di erogazione del servizio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            // A charge to the customer is always saved with Addebito "C".
            if (AddebitoCorrente.swAddebitoCliente)
                AddebitoCorrente.Addebito = "C";
            //Creo la testata con il cliente se necessario
            if (!provider.AggiornaAddebito(AddebitoCorrente))
                return false;

            // A customer charge goes to a new unprinted bill numbered one above the current one
            // (bill 1 gives 2). That bill is registered with RegistraDettaglio, and the charge is
            // added to the recipient's lists. The current bill's totals are not recomputed on this
            // path.
            if (AddebitoCorrente.swAddebitoCliente)
            {
                //Storno in un nuovo conto non stampato
                Cassa conto = new Cassa();
                conto.IdStrutturaRicettiva = StrutturaCorrente.Id;
                // The new bill is typed "FT" only when the property prints corrispettivi as FT.
                if (StrutturaCorrente.TipoStampaCorrispettivi == "FT")
                    conto.TipoDocumento = "FT";
                conto.Conto = CassaCorrente.Conto;
                conto.Conto++;
                conto.NumeroCassa = CassaCorrente.NumeroCassa;
                conto.Sezionale = CassaCorrente.Sezionale;
                conto.DataArrivo = CassaCorrente.DataArrivo;
                conto.DataPartenza = CassaCorrente.DataPartenza;
                conto.Intestatario = CassaCorrente.Intestatario;
                conto.Destinatario = CassaCorrente.Destinatario;
                conto.IdPrenotazioni = CassaCorrente.IdPrenotazioni;
                conto.Camera = CassaCorrente.Camera;
                conto.Addebito = "C";
                conto.ListaAddebiti = new ObservableCollection<Addebiti>();
                conto.ListaAddebiti.Add(AddebitoCorrente);
                conto.TipoCalcolo = TipoConto;
                conto.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
                conto.TotaleComplessivo = 0M;

                conto.ListaAddebiti = new ObservableCollection<Addebiti>();
                conto.ListaIncassi = new ObservableCollection<Cassaincassi>();
                conto.ListaSospesi = new ObservableCollection<Partite>();
                conto.ListaAcconti = new ObservableCollection<Cassaacconti>();
                conto.ListaComponentiTassaSoggiorno = new ObservableCollection<Destinatari>();

                ListaCassa.Add(conto);

                RegistraDettaglio(conto, AddebitoCorrente);
                conto.Destinatario.ListaAddebiti.Add(AddebitoCorrente);
                conto.Destinatario.ListaAddebitiRaggruppati.Add(AddebitoCorrente);

                swAbilitaProssimo = true;
            }
            else
            {
                // Ordinary path: the charge joins the current bill and the recipient's grouped
                // list, which is created if null. It is registered as a detail line. A tips
                // service adds its TotaleStampa to AmmontareMance. Totals are then recomputed.
                CassaCorrente.ListaAddebiti.Add(AddebitoCorrente);
                if (CassaCorrente.Destinatario.ListaAddebitiRaggruppati == null)
                    CassaCorrente.Destinatario.ListaAddebitiRaggruppati = new ObservableCollection<Addebiti>();
                CassaCorrente.Destinatario.ListaAddebitiRaggruppati.Add(AddebitoCorrente);
                RegistraDettaglio(CassaCorrente, AddebitoCorrente);
                if (AddebitoCorrente.Servizio.htlswServizioMance ?? false)
                    CassaCorrente.AmmontareMance = CassaCorrente.AmmontareMance.AggiungiValore(AddebitoCorrente.TotaleStampa);
                AggiornaTotaleDocumento();
                AggiornaContante();
            }
            return true;
        }


        /// <summary>
        /// Fills the department choices for the selected service, keeping only entries whose
        /// structure matches the recipient's structure. First throws if a department id is missing
        /// from ListaReparti. The first department becomes the default, and the combo is enabled
        /// only when there is more than one choice.
        /// </summary>
        internal void CaricaRepartiServizio(Servizi servizio)
        {
            if (AddebitoCorrente == null)
                return;
            ListaRepartiAddebito = new ObservableCollection<Reparti>();
            foreach (Servizireparti rep in servizio.Reparti)
            {
                if (rep.IdStrutturaRicettiva == AddebitoCorrente.Destinatario.IdStruttura)
                    ListaRepartiAddebito.Add(ListaReparti.First(x => x.Id == rep.IdReparto));
            }

            if (ListaRepartiAddebito.Count() == 0)
            {
                AddebitoCorrente.Reparto = null;
                return;
            }
            Reparti repartoscelto = ListaRepartiAddebito[0];
            if (ListaRepartiAddebito.Count() > 1)
                WPFAddebito.cmbReparto.IsEnabled = true;
            else
            {
                WPFAddebito.cmbReparto.IsEnabled = false;
            }
            // The price is applied only when the chosen department has a non-null, non-zero price.
            // A value already entered is overwritten only if the service changed since the last
            // call. A value of zero is always filled in.
            if (!(AddebitoCorrente.Servizio.Reparti.First(x => x.IdReparto == repartoscelto.Id).Prezzo.IsNullOrZero()))
            {
                //Caso del prezzo
                if (AddebitoCorrente.Valore != 0)
                {
                    if (ServizioPrecedente != servizio)
                        ApplicaPrezzo(repartoscelto);
                }
                else
                {
                    ApplicaPrezzo(repartoscelto);
                }
            }
            ServizioPrecedente = servizio;
            AddebitoCorrente.Reparto = repartoscelto;
        }

        /// <summary>
        /// Copies the department's price into Valore. Callers check IsNullOrZero first because
        /// .Value on a null price throws.
        /// </summary>
        private void ApplicaPrezzo(Reparti repartoscelto)
        {
            AddebitoCorrente.Valore = AddebitoCorrente.Servizio.Reparti.First(x => x.IdReparto == repartoscelto.Id).Prezzo.Value;
        }


        /// <summary>
        /// Same price rule as CaricaRepartiServizio, but keyed on the previous department instead
        /// of the previous service.
        /// </summary>
        internal void CambioReparto(Reparti reparto)
        {
            if (!(AddebitoCorrente.Servizio.Reparti.First(x => x.IdReparto == reparto.Id).Prezzo.IsNullOrZero()))
            {
                //Caso del prezzo
                if (AddebitoCorrente.Valore != 0)
                {
                    if (RepartoPrecedente != reparto)
                        ApplicaPrezzo(reparto);
                }
                else
                {
                    ApplicaPrezzo(reparto);
                }
            }
            RepartoPrecedente = reparto;
        }


        /// <summary>
        /// Builds the list shown on the split page. Ungrouped charges appear one by one. A grouped
        /// food charge appears once for each service and point pair, as the matching entry (by
        /// HashCode) from the recipients' grouped lists; if no such entry exists, it is left out.
        /// </summary>
        internal void DividiAddebiti()
        {
            ObservableCollection<Addebiti> listainclusi = new ObservableCollection<Addebiti>();
            // Concat is lazy, so each pass wraps the result in a new collection that gathers the
            // grouped charges of every recipient.
            foreach (Destinatari cliente in ListaDestinatariConto)
                listainclusi = new ObservableCollection<Addebiti>(listainclusi.Concat(cliente.ListaAddebitiRaggruppati));
            ListaAddebitiDivisione = new ObservableCollection<Addebiti>();
            foreach (Addebiti addebito in CassaCorrente.ListaAddebiti)
            {
                if (addebito.IdGestionePuntiAddebito == null || (addebito.IdGestionePuntiAddebito != null && !addebito.swRaggruppatoFood))
                {
                    ListaAddebitiDivisione.Add(addebito);
                    continue;
                }
                Addebiti addebitogiainserito = ListaAddebitiDivisione.FirstOrDefault(x => x.IdServizi == addebito.IdServizi && x.IdGestionePuntiAddebito == addebito.IdGestionePuntiAddebito);
                if (addebitogiainserito == null)
                {
                    Addebiti add = listainclusi.FirstOrDefault(x => x.HashCode == addebito.HashCode);
                    if (add != null)
                        ListaAddebitiDivisione.Add(add);
                }
            }
            // The destination is reset to 0, which PassaAddebiti rejects, so the user must pick a
            // bill.
            ContoDestinazione = 0;
            InfoPage.VediPage<UCContoDividiAddebiti>(ListaUC, this);
        }


        /// <summary>
        /// Moves the selected charges to bill ContoDestinazione. Valid targets are 1 to 9, other
        /// than the current bill, and either missing or still unprinted. A missing bill is created
        /// after confirmation, and an existing one must have the same Addebito type.
        /// </summary>
        internal void PassaAddebiti()
        {
            Cassa conto = ListaCassa.FirstOrDefault(x => x.Conto == ContoDestinazione);
            if (ContoDestinazione == 0 || ContoDestinazione == CassaCorrente.Conto || ContoDestinazione > 9 ||
                        (conto != null && !conto.swNonStampato))
            {
                MessageBox.Show("Conto destinazione errato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (conto == null)
            {
                if (MessageBox.Show("Confermi la creazione di un nuovo conto?", InfoGlobali.TitoloMessaggio,
                     MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                // The new bill is cloned from the current one with empty lists, a zero total and
                // no tourist tax, so it inherits header data only.
                conto = CassaCorrente.Clone() as Cassa;
                conto.ListaAddebiti = new ObservableCollection<Addebiti>();
                conto.ListaIncassi = new ObservableCollection<Cassaincassi>();
                conto.ListaAcconti = new ObservableCollection<Cassaacconti>();
                conto.ListaSospesi = new ObservableCollection<Partite>();
                conto.Conto = ContoDestinazione;
                conto.TotaleComplessivo = 0M;
                conto.TassaSoggiorno = null;
                conto.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
                ListaCassa.Add(conto);
                swAbilitaProssimo = true;
            }
            else
            {
                if (conto.Addebito != CassaCorrente.Addebito)
                {
                    MessageBox.Show("Tipo addebito diverso", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }

            }
            // Removals go to a copy because the loop below enumerates CassaCorrente.ListaAddebiti,
            // and removing from the collection being enumerated would throw.
            ObservableCollection<Addebiti> listaaddebiti = new ObservableCollection<Addebiti>(CassaCorrente.ListaAddebiti);
            foreach (Addebiti item in ListaAddebitiDivisione.Where(x => x.Selezione == true))
            {
                conto.TotaleComplessivo = conto.TotaleComplessivo + item.TotaleStampa;
                CassaCorrente.TotaleComplessivo = CassaCorrente.TotaleComplessivo - item.TotaleStampa;
                // Same grouping rule as DividiAddebiti: ungrouped charges move one by one, while a
                // grouped food line stands for every charge sharing bridator HashCode, and all of those
                // move together.
                if (item.IdGestionePuntiAddebito == null || (item.IdGestionePuntiAddebito != null && !item.swRaggruppatoFood))
                {
                    conto.ListaAddebiti.Add(item);
                    listaaddebiti.Remove(item);
                }
                else
                {
                    foreach (Addebiti itemagg in CassaCorrente.ListaAddebiti.Where(x => x.HashCode == item.HashCode))
                    {
                        conto.ListaAddebiti.Add(itemagg);
                        listaaddebiti.Remove(itemagg);
                    }
                }
            }
            // Both bills' totals are then rebuilt, starting from the tourist tax amount, with
            // RegistraDettaglio called for each line according to its Selezione flag.
            CassaCorrente.ListaAddebiti = listaaddebiti;
            CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
            // PER EVITARE NULL REFERENCE
            // PER INSERIRE TASSA DI SOGGIORNO
            CassaCorrente.TotaleComplessivo = CassaCorrente.TassaSoggiorno.ToDecimal();
            foreach (Addebiti add in ListaAddebitiDivisione.Where(x => x.Selezione == false))
                RegistraDettaglio(CassaCorrente, add);
            // PER INSERIRE TASSA DI SOGGIORNO
            conto.TotaleComplessivo = conto.TassaSoggiorno.ToDecimal();
            foreach (Addebiti add in ListaAddebitiDivisione.Where(x => x.Selezione == true))
                RegistraDettaglio(conto, add);

            // Sconto is the printed total minus the actual total of the remaining charges, so
            // printed 120 against actual 100 gives 20.
            CassaCorrente.Sconto = ((decimal?)CassaCorrente.ListaAddebiti.Select(x => x.TotaleStampa).Sum()).SottraiValore(CassaCorrente.ListaAddebiti.Select(x => x.Totale).Sum());
            AggiornaTotaleDocumento();
            AggiornaContante();

            Cassa contoattivoxbase = CassaCorrente;
            // SERVE PER RICALCOLARE I CAMPI SPECIFICI DI SINGOLO CONTO --> solo sconto
            CassaCorrente = conto;
            CassaCorrente.Sconto = ((decimal?)CassaCorrente.ListaAddebiti.Select(x => x.TotaleStampa).Sum()).SottraiValore(CassaCorrente.ListaAddebiti.Select(x => x.Totale).Sum());
            AggiornaTotaleDocumento();
            AggiornaContante();

            // PORTO INDIETRO IL CONTO ATTIVO
            CassaCorrente = contoattivoxbase;

            InfoPage.EsciPage(ListaUC);
            // Clears the selection on the moved charges so they do not start out selected in a
            // later split.
            foreach(Addebiti add in conto.ListaAddebiti)
            {
                add.Selezione = false;
            }
        }


        internal void Manipolazione()
        {
            InfoPage.VediPage<UCContoManipolazione>(ListaUC, this);
        }


        internal void ModificaDettaglio(Cassadettaglio dettaglio)
        {
            CassaDettaglioCorrente = dettaglio;
            swAbilitaDettaglio = true;
        }


        /// <summary>
        /// A new line is numbered after the active bill's lines: 4 existing lines give Ordine 5.
        /// contoattivo 1 uses ListaConto1, and any other value uses ListaConto2.
        /// </summary>
        internal void NuovoDettaglio()
        {
            CassaDettaglioCorrente = new Cassadettaglio();
            if (contoattivo == 1)
                CassaDettaglioCorrente.Ordine = (short?)ListaConto1.Count;
            else
                CassaDettaglioCorrente.Ordine = (short?)ListaConto2.Count;
            CassaDettaglioCorrente.Ordine = CassaDettaglioCorrente.Ordine + 1;
            swAbilitaDettaglio = true;
        }
    }
}
