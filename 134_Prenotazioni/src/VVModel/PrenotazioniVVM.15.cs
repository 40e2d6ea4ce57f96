/*
 * Works out charge prices for a booking from the hotel contract price lists (listini), falling
 * back to department prices, and syncs client and payment data through the provider.
 * ControlloPrezzo is the entry point for a single charge: arrangement services ("A") go through
 * LeggiListino, and other services take a contract or department price. LeggiListino and
 * ControlloSingoloArrangiamento rely on IndividuaTipologiaListino to pick a room type and on
 * IndividuaListino to pick a contract. They then find the season, the price row for that type and
 * service, and a price tier based on guests per room. All methods read and write the shared
 * ItemCorrente, DettaglioCorrente and AddebitoCorrente, so those must be set first.
 */
using System;
using System.Linq;
using Libreria;
using System.Runtime.CompilerServices;
using System.Windows;
using System.ComponentModel;
using GestioneAnagrafica.Model;
using LibreriaHotel.Model;
using Prenotazioni.Model;
using Servizi = Prenotazioni.Model.Servizi;
using Servizireparti = Prenotazioni.Model.Servizireparti;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Sets AddebitoCorrente.Valore for the given service and, for non-arrangement services,
        /// may also fill its Periodicita. The user can be asked before an existing value is
        /// replaced.
        /// </summary>
        internal void ControlloPrezzo(Prenotazioni.Model.Servizi servizio)
        {
            switch (servizio.htlTipoServizio)
            {
                case "A":   // ARRANGIAMENTO!
                    LeggiListino(servizio);
                    break;
                default:
                    // individuazione prezzo camera
                    Servizireparti reparto = servizio.Reparti.FirstOrDefault(x => x.IdReparto == AddebitoCorrente.IdReparto);
                    if (reparto != null)
                    {
                        // Zero means no contract price was found. The contract is taken with First
                        // from ListaListini, so an IdCtrHotel with no loaded contract throws. The
                        // date record is the first entry, in ListaDate's own order, whose start is
                        // on or before the charge start.
                        decimal nuovoprezzo = 0;
                        // cerco sul listino
                        if (ItemCorrente.IdCtrHotel != null)
                        {
                            // cerco il listino
                            var listino = ListaListini.First(x => x.Id == ItemCorrente.IdCtrHotel);
                            // la data è del periodo?
                            var date = listino.ListaDate.Where(x => x.DataInizio <= AddebitoCorrente.DataInizio).FirstOrDefault();
                            if (date != null)
                            {
                                nuovoprezzo = provider.LeggiPrezzoListino(listino, date, servizio);
                            }
                        }
                        // With no contract price, the department price is the fallback. A null
                        // department price leaves the value untouched.
                        if (nuovoprezzo == 0)
                        {
                            if (reparto.Prezzo != null)
                            {
                                // A charge that already has a different non-zero value is only
                                // overwritten if the user answers Yes. A zero value, or one
                                // already equal to the department price, is overwritten without
                                // asking.
                                if (AddebitoCorrente.Valore != reparto.Prezzo
                                    && AddebitoCorrente.Valore != 0)
                                {
                                    if (MessageBox.Show("Cambio il prezzo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                                    {
                                        AddebitoCorrente.Valore = reparto.Prezzo.Value;
                                    }
                                }
                                else
                                { AddebitoCorrente.Valore = reparto.Prezzo.Value; }
                            }
                        }
                        else
                        {
                            AddebitoCorrente.Valore = nuovoprezzo;
                        }
                        // Periodicity is copied from the service only when the charge has none of
                        // its own, so a value the user already set is kept.
                        if (FunzioniNumeriche.IsNullOrZero(AddebitoCorrente.Periodicita) && !FunzioniNumeriche.IsNullOrZero(servizio.htlPeriodicita))
                            AddebitoCorrente.Periodicita = servizio.htlPeriodicita;
                    }
                    break;
            }
        }

        /// <summary>
        /// Creates an arrangement charge from the contract automatically, but only when the stay
        /// has no arrangement yet and the matching room type in the season lists exactly one price.
        /// Any missing step (type, contract, date record, season) ends it silently.
        /// </summary>
        private void ControlloSingoloArrangiamento()
        {
            // NON ci sono arrangiamenti su addebiti
            if (DettaglioCorrente.ListaAddebiti.Where(x => x.Servizio.htlTipoServizio == "A").Count() != 0)
                return;
            // individuo la tipologia che mi interessa
            Tipologierisorse tr = IndividuaTipologiaListino();
            if (tr == null)
                return;
            // individuo il listino
            Ctrhotel listino = IndividuaListino(tr);
            if (listino == null)
                return;
            // cerco le date del listino
            var cd = listino.ListaDate.Where(x => x.DataInizio <= DettaglioCorrente.DataArrivo).FirstOrDefault();
            // The date record is the first entry in list order starting on or before the arrival
            // date. Its IdCtrHotelStagioni names the season to look up.
            if (cd == null)
                return;
            // individuo la stagione
            Ctrhotelstagioni cs = null;
            // The season is searched across every reference of the contract. The reference that
            // holds it is kept too, because its DataFine is checked below.
            Ctrhotelriferimenti cr = null;
            foreach (var riferimento in listino.ListaRiferimenti)
            {
                foreach (var stagione in riferimento.ListaStagioni)
                {
                    if (stagione.Id == cd.IdCtrHotelStagioni)
                    {
                        cs = stagione;
                        cr = riferimento;
                        break;
                    }
                }
                if (cs != null)
                    break;
            }
            if (cs != null)
            {
                // The reference ended before arrival, and the client's own contract is that
                // reference's contract. This means the booking falls outside the agreed period, so
                // the user decides whether to still apply the old prices.
                if (cr.DataFine < DettaglioCorrente.DataArrivo && ItemCorrente.IdClifor != null && ItemCorrente.Clifor.htlIdCtrHotel == cr.IdCtrHotel)
                {
                    if (MessageBox.Show("Prenotazione fuori listino! Applico l'ultimo prezzo concordato?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    {
                        // Answering No clears both the room type and the contract on the booking,
                        // so later lookups in IndividuaListino start from scratch.
                        DettaglioCorrente.IdCtrHotelTipologie = null;
                        ItemCorrente.IdCtrHotel = null;
                        return;
                    }
                }
                // individuo la tipologia
                Ctrhoteltipologie ct = cs.ListaTipologie.FirstOrDefault(x => x.IdTipologieRisorse == tr.Id);
                // With zero or several prices, the service to use is ambiguous, so no charge is
                // created.
                if (ct != null && ct.ListaPrezzi != null && ct.ListaPrezzi.Count() == 1)
                {
                    Ctrhotelprezzi cp = ct.ListaPrezzi.First();

                    // The new charge replaces AddebitoCorrente but is not added to ListaAddebiti
                    // here. ControlloReparti then handles the departments of the chosen service.
                    AddebitoCorrente = new Prenotazioniaddebiti();
                    AddebitoCorrente.Servizio = ListaServizi.First(x => x.Id == cp.IdServizi);
                    AddebitoCorrente.IdServizio = cp.IdServizi;
                    AddebitoCorrente.DataInizio = DettaglioCorrente.DataArrivo;

                    // controllo reparti
                    ControlloReparti(AddebitoCorrente.Servizio);
                }

            }
        }



        /// <summary>
        /// Returns the contract for the booking and stores its id in ItemCorrente.IdCtrHotel as a
        /// side effect, so later calls reuse it. It returns null when no non-zero id can be found.
        /// </summary>
        private Prenotazioni.Model.Ctrhotel IndividuaListino(Prenotazioni.Model.Tipologierisorse tr)
        {
            // individuo il listino
            Prenotazioni.Model.Ctrhotel listino = null;
            // Order of preference: the booking's own id; then the client record's contract; then
            // the room type's contract (when a type, a room or a type list is present); and
            // finally the hotel default.
            if (FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdCtrHotel))
                if (ItemCorrente.AnagraficaCliente != null && ItemCorrente.AnagraficaCliente.IdCtrHotel != null)
                    ItemCorrente.IdCtrHotel = ItemCorrente.AnagraficaCliente.IdCtrHotel;
            // scansiono per individuare il listino
            if (ItemCorrente.IdCtrHotel == null)
            {
                // The three checks all assign the same tr.IdCtrHotel. They differ only in which
                // booking data must exist, and a null tr.IdCtrHotel lets control fall through to
                // the next check.
                if (DettaglioCorrente.IdCtrHotelTipologie != null)
                {
                    ItemCorrente.IdCtrHotel = tr.IdCtrHotel;
                }
            }
            if (ItemCorrente.IdCtrHotel == null)
            {
                if (DettaglioCorrente.ListaCamere.Count() != 0)
                {
                    ItemCorrente.IdCtrHotel = tr.IdCtrHotel;
                }
            }
            if (ItemCorrente.IdCtrHotel == null)
            {
                if (DettaglioCorrente.ListaTipologie.Count() != 0)
                {
                    ItemCorrente.IdCtrHotel = tr.IdCtrHotel;
                }
            }
            // se non c'è assegno il listino di default dell'anagrafica dell'hotel
            if (ItemCorrente.IdCtrHotel == null)
                ItemCorrente.IdCtrHotel = DatiGeneraliHotel.IdCtrHotel;
            // An id of zero survives the null checks above, so it reaches here and yields a null
            // contract instead of the hotel default.
            if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdCtrHotel))
                listino = PrendiListino(ItemCorrente.IdCtrHotel);
            return listino;
        }

        /// <summary>
        /// Picks the room type used for contract lookups. First comes the explicitly sold type,
        /// then the type of the first assigned room, then the first requested type. It returns null
        /// when the stay has none of these.
        /// </summary>
        private Prenotazioni.Model.Tipologierisorse IndividuaTipologiaListino()
        {
            // individuo la tipologia che mi interessa
            Tipologierisorse tr = null;
            //  - se tipologia impostata
            if (!FunzioniNumeriche.IsNullOrZero(DettaglioCorrente.IdCtrHotelTipologie))
            {
                // individuo la tipologia
                tr = ListaTipologieVendita.First(x => x.IdCtrHotelTipologie == DettaglioCorrente.IdCtrHotelTipologie);
            }
            //  - se non impostata vedo se ho una camera
            if (tr == null)
            {
                // individuo la tipologia in base alla camera o alla prima tipologia prevista
                if (DettaglioCorrente.ListaCamere.Count() != 0)
                {
                    Prenotazionirisorse pr = DettaglioCorrente.ListaCamere[0];
                    // First is used for the room and FirstOrDefault for its type. An unknown room
                    // id throws, while a room whose type isn't listed just yields null.
                    Risorse camera = ListaCamere.First(x => x.Id == pr.IdRisorsa);
                    tr = ListaTipologieCamere.FirstOrDefault(x => x.Id == camera.IdTipologieRisorse);
                }
                else
                {
                    // Only the first requested type counts. With several types on one detail, the
                    // others never affect the contract price.
                    if (DettaglioCorrente.ListaTipologie.Count() != 0)
                        tr = ListaTipologieCamere.First(x => x.Id == DettaglioCorrente.ListaTipologie[0].IdTipologieRisorse);
                }
            }
            return tr;
        }

        /// <summary>
        /// Returns the contract price for a service, chosen by season, room type and occupancy
        /// tier. It returns 0 when the season, the type entry or the price row is missing, or when
        /// every tier is null or zero. LeggiListino only calls it when TotaleCamere is non-zero.
        /// </summary>
        private decimal LeggiPrezzo(Ctrhotel listino,Ctrhoteldate cd,Tipologierisorse tr, Servizi servizio)
        {
            decimal nuovovalore = 0;
            Ctrhotelstagioni cs = null;
            foreach (var riferimento in listino.ListaRiferimenti)
            {
                foreach (var stagione in riferimento.ListaStagioni)
                {
                    if (stagione.Id == cd.IdCtrHotelStagioni)
                    {
                        cs = stagione;
                        break;
                    }
                }
                if (cs != null)
                    break;
            }
            if (cs != null)
            {
                // individuo la tipologia
                Ctrhoteltipologie ct = cs.ListaTipologie.FirstOrDefault(x => x.IdTipologieRisorse == tr.Id);
                if (ct != null)
                {
                    //  individuo il servizio
                    Ctrhotelprezzi cp = ct.ListaPrezzi.FirstOrDefault(x => x.IdServizi == servizio.Id);
                    if (cp != null)
                    {
                        // in base alla tipologia di prezzo prendo il relativo prezzo
                        int prezzo = (int)Math.Round((decimal)(DettaglioCorrente.TotaleOspiti / DettaglioCorrente.TotaleCamere), 0);
                        // The tier is guests per room, rounded. For example, 5 guests in 2 rooms
                        // gives 2, so Prezzo2 is used, or Prezzo1 if Prezzo2 is empty. 3 guests in
                        // 1 room gives 3.
                        switch (prezzo)
                        {
                            case 1:
                            // Any tier not listed, such as 0, a negative value or 10 and above,
                            // uses Prezzo1 like a single occupancy.
                            default:
                                if (!FunzioniNumeriche.IsNullOrZero(cp.Prezzo1))
                                    nuovovalore = cp.Prezzo1.Value;
                                break;
                            // Each tier tries its own price first and then steps down one tier at
                            // a time until it finds a non-zero value.
                            case 2:
                                if (!FunzioniNumeriche.IsNullOrZero(cp.Prezzo2))
                                    nuovovalore = cp.Prezzo2.Value;
                                // se non viene valorizzato devo prendere per forza 1
                                if (nuovovalore == 0 && !FunzioniNumeriche.IsNullOrZero(cp.Prezzo1))
                                    nuovovalore = cp.Prezzo1.Value;
                                break;
                            case 3:
                                if (!FunzioniNumeriche.IsNullOrZero(cp.Prezzo3))
                                    nuovovalore = cp.Prezzo3.Value;
                                // se non viene valorizzato devo prendere per forza inferiore
                                if (nuovovalore == 0 && !FunzioniNumeriche.IsNullOrZero(cp.Prezzo2))
                                    nuovovalore = cp.Prezzo2.Value;
                                if (nuovovalore == 0 && !FunzioniNumeriche.IsNullOrZero(cp.Prezzo1))
                                    nuovovalore = cp.Prezzo1.Value;
                                break;
                            case 4:
                                if (!FunzioniNumeriche.IsNullOrZero(cp.Prezzo4))
                                    nuovovalore = cp.Prezzo4.Value;
                                // se non viene valorizzato devo prendere per forza inferiore
                                if (nuovovalore == 0 && !FunzioniNumeriche.IsNullOrZero(cp.Prezzo3))
                                    nuovovalore = cp.Prezzo3.Value;
                                if (nuovovalore == 0 && !FunzioniNumeriche.IsNullOrZero(cp.Prezzo2))
                                    nuovovalore = cp.Prezzo2.Value;
                                if (nuovovalore == 0 && !FunzioniNumeriche.IsNullOrZero(cp.Prezzo1))
                                    nuovovalore = cp.Prezzo1.Value;
                                break;
                            // Occupancies from 5 to 9 share Prezzo5, the highest tier, and fall
                            // back through Prezzo4 down to Prezzo1.
                            case 5:
                            case 6:
                            case 7:
                            case 8:
                            case 9:
                                if (!FunzioniNumeriche.IsNullOrZero(cp.Prezzo5))
                                    nuovovalore = cp.Prezzo5.Value;
                                // se non viene valorizzato devo prendere per forza inferiore
                                if (nuovovalore == 0 && !FunzioniNumeriche.IsNullOrZero(cp.Prezzo4))
                                    nuovovalore = cp.Prezzo4.Value;
                                if (nuovovalore == 0 && !FunzioniNumeriche.IsNullOrZero(cp.Prezzo3))
                                    nuovovalore = cp.Prezzo3.Value;
                                if (nuovovalore == 0 && !FunzioniNumeriche.IsNullOrZero(cp.Prezzo2))
                                    nuovovalore = cp.Prezzo2.Value;
                                if (nuovovalore == 0 && !FunzioniNumeriche.IsNullOrZero(cp.Prezzo1))
                                    nuovovalore = cp.Prezzo1.Value;
                                break;
                        }
                        // se non viene valorizzato devo prendere per forza 1
                        if (nuovovalore == 0 && cp.Prezzo1 != null && cp.Prezzo1 != 0)
                            nuovovalore = cp.Prezzo1.Value;
                    }
                }
            }
            // After the switch, the last fallback to Prezzo1 covers the default branch. So a row
            // with only Prezzo1 filled prices every occupancy.
            return nuovovalore;
        }

        /// <summary>
        /// Uses the same season, type and service lookup as LeggiPrezzo, but returns the meal value
        /// rather than the room price.
        /// </summary>
        private decimal LeggiValorePasto(Ctrhotel listino, Ctrhoteldate cd, Tipologierisorse tr, Servizi servizio)
        {
            decimal nuovovalore = 0;
            Ctrhotelstagioni cs = null;
            foreach (var riferimento in listino.ListaRiferimenti)
            {
                foreach (var stagione in riferimento.ListaStagioni)
                {
                    if (stagione.Id == cd.IdCtrHotelStagioni)
                    {
                        cs = stagione;
                        break;
                    }
                }
                if (cs != null)
                    break;
            }
            if (cs != null)
            {
                // individuo la tipologia
                Ctrhoteltipologie ct = cs.ListaTipologie.FirstOrDefault(x => x.IdTipologieRisorse == tr.Id);
                if (ct != null)
                {
                    //  individuo il servizio
                    Ctrhotelprezzi cp = ct.ListaPrezzi.FirstOrDefault(x => x.IdServizi == servizio.Id);
                    // A per-person service takes ValorePasto as is. Otherwise it is multiplied by
                    // guests per room, so a value of 20 with 3 guests in 1 room gives 60.
                    if (cp != null)
                    {
                        // calcolo i coperti per camera, arrotondati all'intero
                        int prezzo = (int)Math.Round((decimal)(DettaglioCorrente.TotaleOspiti / DettaglioCorrente.TotaleCamere), 0);
                        // se è impostato acquisisci una prezzo per persona e non x cam
                        if (servizio.htlswAddebitoPersona == true)
                            nuovovalore = FunzioniNumeriche.ToDecimal(cp.ValorePasto);
                        else
                            nuovovalore = FunzioniNumeriche.ToDecimal(cp.ValorePasto) * prezzo;
                    }
                }
            }
            return nuovovalore;
        }

        /// <summary>
        /// Prices a new arrangement charge from the contract and adds it to the stay. When the stay
        /// crosses a season boundary, it splits the charge into one record per season. It only acts
        /// on an unsaved charge (Id 0) with no value, and never when TotaleCamere is 0, which also
        /// keeps the guests-per-room division in LeggiPrezzo away from zero.
        /// </summary>
        private void LeggiListino(Prenotazioni.Model.Servizi servizio)
        {
            // se è un arrangiamento nuovo e il valore è 0, e non ho già altri arrangiamenti sullo stesso listino
            if (AddebitoCorrente.Id == 0 && FunzioniNumeriche.IsNullOrZero(AddebitoCorrente.Valore) && DettaglioCorrente.TotaleCamere != 0  )
            {
                // individuo la tipologia che mi interessa
                Tipologierisorse tr= IndividuaTipologiaListino();
                if (tr == null)
                    return;
                // individuo il listino
                Ctrhotel listino = IndividuaListino(tr);
                if (listino == null)
                    return;
                // testo che il servizio non sia già presente
                var trovato2 = DettaglioCorrente.ListaAddebiti.FirstOrDefault(x => x.IdServizio == servizio.Id && x.DataInizio==AddebitoCorrente.DataInizio);
                // Stops when another charge for the same service already starts on the same date.
                // The current charge itself doesn't count, so it can be priced again.
                if (trovato2 != null && trovato2 != AddebitoCorrente)
                    return;
                // cerco le date del listino
                var cd = listino.ListaDate.Where(x => x.DataInizio <= AddebitoCorrente.DataInizio).FirstOrDefault();
                // As elsewhere, the date record is the first entry in list order starting on or
                // before the charge start.
                if (cd == null)
                    return;
                // recupero il prezzo
                AddebitoCorrente.Valore = LeggiPrezzo(listino, cd, tr, servizio);
                // imposto eventuali servizi a quantità
                CompletaArrangiamento(servizio);
                
                // imposto il servizio
                AddebitoCorrente.Servizio = servizio;
                AddebitoCorrente.IdServizio = servizio.Id;
                // vedo svariati reparti (probabilmente saranno le varianti)
                AddebitoCorrente.Reparto = ListaReparti[0];
                // The department is always the first entry of ListaReparti, so that list must not
                // be empty here.
                AddebitoCorrente.IdReparto = AddebitoCorrente.Reparto.Id;
                // aggiungo se non c'è ancora
                if (DettaglioCorrente.ListaAddebiti.IndexOf(AddebitoCorrente) < 0)
                    DettaglioCorrente.ListaAddebiti.Add(AddebitoCorrente);
                // GESTIONE CAMBIO DI STAGIONE
                if (AddebitoCorrente.DataInizio != DettaglioCorrente.DataArrivo)
                {
                    // RECUPERO LA PRIMA DATA DEL LISTINO SUI QUESTA!
                    var cambiostagione = listino.ListaDate.OrderBy(o=>o.DataInizio).Where(x => x.DataInizio > AddebitoCorrente.DataInizio && x.DataInizio<DettaglioCorrente.DataPartenza).FirstOrDefault();
                    // A charge that doesn't start on arrival is not split. Only the first season
                    // start after it and before departure is shown as a warning.
                    if (cambiostagione != null)
                        MessageBox.Show("ATTENZIONE! Dal " + cambiostagione.DataInizio.ToShortDateString() + " esiste un cambio stagionalità", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
                else
                {
                    // verifica cambio stagione
                    foreach (var cambiostagione in listino.ListaDate.Where(x => x.DataInizio > DettaglioCorrente.DataArrivo && x.DataInizio < DettaglioCorrente.DataPartenza).OrderBy(o => o.DataInizio))
                    {
                        // Each season start strictly inside the stay, taken in date order, closes
                        // the current charge on the previous day. A clone then starts on that day.
                        // With one season starting on day D, the first charge ends on D-1 and the
                        // clone runs from D.
                        Prenotazioniaddebiti cambio = AddebitoCorrente.Clone() as Prenotazioniaddebiti;
                        // imposto la vecchia data fine
                        AddebitoCorrente.DataFine = cambiostagione.DataInizio.AddDays(-1);
                        // imposto la data di inizio del nuovo record
                        cambio.DataInizio = cambiostagione.DataInizio;
                        // The clone's price comes from the date record of the new season, so each
                        // record carries its own season's rate.
                        cambio.Valore = LeggiPrezzo(listino, cambiostagione, tr, servizio);
                        // se non c'è lo aggiungo
                        if (DettaglioCorrente.ListaAddebiti.FirstOrDefault(x => x.IdServizio == cambio.IdServizio && x.DataInizio == cambio.DataInizio && x.Valore==cambio.Valore) == null)
                        {
                            DettaglioCorrente.ListaAddebiti.Add(cambio);
                            // The clone becomes AddebitoCorrente, so the next season start closes
                            // it in turn. A clone matching an existing charge on service, start
                            // and value is neither added nor made current.
                            AddebitoCorrente = cambio;
                        }
                    }
                    // per forzare update
                    ItemCorrente.swModificato = true;
                }
            }
        }
        /// <summary>
        /// Legge i dati da ANAGRAFICA e popola i dati della prenotazione
        /// </summary>
        internal void AggiornaAnagrafica()
        {
            // The provider refreshes the client record first. The client is then added to
            // ListaAnagrafica if that exact instance isn't there yet.
            provider.AggiornaAnagrafica(ItemCorrente.AnagraficaCliente);
            // aggiorno la lista
            if (ListaAnagrafica.IndexOf(ItemCorrente.AnagraficaCliente) < 0) ListaAnagrafica.Add(ItemCorrente.AnagraficaCliente);
            // imposto l'id dell'intestatario
            if (FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdAnagrafica))
            {
                // A booking without an owner id takes the client's id. The client is then looked
                // up again by id, so it points to the first list entry with that id.
                ItemCorrente.IdAnagrafica = ItemCorrente.AnagraficaCliente.Id;
                ItemCorrente.AnagraficaCliente = ListaAnagrafica.FirstOrDefault(x => x.Id == ItemCorrente.IdAnagrafica);
            }
            // controlla se l'intestatario della prenotazione risulta ospite
            foreach (var c in ItemCorrente.ListaDettaglio)
            {
                foreach (var o in c.ListaComponenti)
                {
                    // Guests who are the booking owner are pointed at the same client instance, so
                    // edits to the owner appear on those guests too.
                    if (o.IdAnagrafica == ItemCorrente.IdAnagrafica)
                        o.Anagrafica = ItemCorrente.AnagraficaCliente;
                }
            }
        }
        /// <summary>
        /// Leggo dati di pagamento da sistema esterno
        /// </summary>
        internal void RecuperaDatiPagamento()
        {
            // Fills the booking's payment data from the provider, which receives the whole
            // ItemCorrente.
            provider.RecuperaDatiPagamento(ItemCorrente);
        }

        internal void SalvaDatiPagamento()
        {
            // Hands the whole ItemCorrente to the provider to store its payment data.
            provider.SalvaDatiPagamento(ItemCorrente);
        }
    }
}
