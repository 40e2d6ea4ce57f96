/*
 * Validates a debit card, reads its code from a PC/SC smart card reader, and links the till to
 * CoverManager reservations. ReadCard sends three fixed commands to the card and writes the 16
 * data bytes it reads into CartaAddebito.Codice. It then calls CartaVerifica, ControlloCarta and
 * ControllaEntita in that order, so the card record is fetched before its date and time windows
 * are checked, the holder's discount is applied and the card row is locked. CoverManager pauses
 * the timer, downloads the working day's reservations for the first restaurant on the API key, and
 * labels the reservations already mapped to a table. It then shows them in a modal window whose
 * view is filtered by the three status switches, and restarts the timer when it finishes.
 * CoverManagerPost sends either a seat-and-table update or the paid bill back to the service.
 */
using System.Collections.Generic;
using System.Linq;
using System;
using System.Windows;
using System.Windows.Data;
using PCSC;
using GestionePuntiAddebito.DataAccess;
using GestionePuntiAddebito.Model;
using Libreria;
using LibreriaWS;
using LibreriaWS.Models.CoverManager;
using Environment = System.Environment;
using System.Collections.ObjectModel;
using GestioneAnagrafica.UC;
using GestioneAnagrafica.Views;

namespace GestionePuntiAddebito.VVModel
{
    public partial class GestionePuntiAddebitoVVM : ZENRELORModel
    {
        /// <summary>
        /// Checks run in a fixed order and the first failure shows a message and returns false,
        /// leaving the discounts and the lock unchanged. On success the card's holder may replace
        /// the current entity, every ordered line is repriced, and the card record is locked.
        /// </summary>
        private bool ControlloCarta()
        {
            // A null card, or one with a null or empty code, stops here, so a card that was never
            // read or verified cannot pass.
            if (ParametriGestioneCorrente.CartaAddebito == null || string.IsNullOrEmpty(ParametriGestioneCorrente.CartaAddebito.Codice))
                {
                    MessageBox.Show("Attenzione carta non presente o non attiva.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return false;
                }

                // The date range applies only when both bounds are set. If either is null or zero,
                // the card is valid on any day. Both bounds are inclusive, so a DataLavoro equal
                // to DataFine still passes.
                if (ParametriGestioneCorrente.CartaAddebito.DataInizio.IsNullOrZero() == false && ParametriGestioneCorrente.CartaAddebito.DataFine.IsNullOrZero() == false)
                {
                    if (ParametriGestioneCorrente.DataLavoro < ParametriGestioneCorrente.CartaAddebito.DataInizio || ParametriGestioneCorrente.DataLavoro > ParametriGestioneCorrente.CartaAddebito.DataFine)
                    {
                        MessageBox.Show("Attenzione carta non non attiva in questa data.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                        return false;
                    }
                }

                // Unlike the date check, this compares the machine's current clock time, not the
                // working date. Both bounds must be set and are inclusive. For example, with
                // OraInizio 12:00 and OraFine 15:00, a read at 15:30 is rejected.
                if (ParametriGestioneCorrente.CartaAddebito.OraInizio.IsNullOrZero() == false && ParametriGestioneCorrente.CartaAddebito.OraFine.IsNullOrZero() == false)
                {
                    if (DateTime.Now.TimeOfDay < ParametriGestioneCorrente.CartaAddebito.OraInizio || DateTime.Now.TimeOfDay > ParametriGestioneCorrente.CartaAddebito.OraFine)
                    {
                        MessageBox.Show("Attenzione carta non attiva in questa ora.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                        return false;
                    }
                }

                // Only a card linked to a component replaces EntitaCorrente with a new entity that
                // carries the component id and the holder's name. The discount is copied only when
                // it is non-zero. The current charge record also gets the card id. Without a
                // component, the existing EntitaCorrente and its discount stay in place for the
                // repricing below.
                if (ParametriGestioneCorrente.CartaAddebito.IdComponente.IsNullOrZero() == false)
                {
                    ParametriGestioneCorrente.EntitaCorrente = new EntitaAddebito();
                    ParametriGestioneCorrente.EntitaCorrente.Id = (int)ParametriGestioneCorrente.CartaAddebito.IdComponente;
                    ParametriGestioneCorrente.EntitaCorrente.Descrizione = ParametriGestioneCorrente.CartaAddebito.Titolare;
                    if (ParametriGestioneCorrente.CartaAddebito.Sconto.IsNullOrZero() == false)
                        ParametriGestioneCorrente.EntitaCorrente.ValoreSconto = ParametriGestioneCorrente.CartaAddebito.Sconto;
                    ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdCarteAddebito = ParametriGestioneCorrente.CartaAddebito.Id;
                }

                // Every line's discount is first reset to 0, so an entity without a discount
                // clears any discount applied earlier.
                if (ListaOrdinato.Count() > 0)
                {
                    foreach (var item in ListaOrdinato)
                    {
                        item.Sconto = 0;
                        // Each line's discount is a percentage of bridator price, rounded to 2
                        // decimals. For example, price 12.50 with ValoreSconto 10 gives 12.50 * 10
                        // / 100 = 1.25.
                        if (ParametriGestioneCorrente.EntitaCorrente.ValoreSconto.IsNullOrZero() == false)
                            item.Sconto = Math.Round((item.Prezzo * (decimal)ParametriGestioneCorrente.EntitaCorrente.ValoreSconto / 100), 2);
                    }
                }

                // The lock is keyed by the table name and the card id and is taken only after
                // every check has passed.
                Lock.LockTable("carteaddebito", ParametriGestioneCorrente.CartaAddebito.Id);

                return true;
            }

            /// <summary>
            /// Opens the reader in shared mode with any protocol, and the using block closes the
            /// connection on every exit. Each of the three commands must answer with the status
            /// bytes 0x90 0x00. Otherwise an error message is shown and the method returns, leaving
            /// the card code and swLetturaCarta unchanged.
            /// </summary>
            private void ReadCard(ISCardContext context, string readerName)
            {
                using (var reader = context.ConnectReader(readerName, SCardShareMode.Shared, SCardProtocol.Any))
                {
                    // Caricamento della chiave
                    byte[] loadKeyApdu = ConvertHexStringToByteArray("FF82000006FFFFFFFFFFFF");
                    SCardPCI rcvPCI = new SCardPCI();
                    // The PCI header has to match the protocol negotiated by ConnectReader, so it
                    // is taken from reader.Protocol after connecting.
                    IntPtr protocol = SCardPCI.GetPci(reader.Protocol);
                    byte[] receiveBuffer = new byte[2];

                    // The length argument is the command's byte count: 22 hex digits give 11
                    // bytes. The later calls pass 10 (20 digits) and 5 (10 digits) in the same
                    // way. If a command string changes, its length must change with it.
                    int outBValue = reader.Transmit(protocol, loadKeyApdu, 11, rcvPCI, receiveBuffer, receiveBuffer.Length);
                    // The two-byte buffer holds only the status word, because this command returns
                    // no data.
                    if ((receiveBuffer.Length != 2) || (receiveBuffer[0] != 0x90) || receiveBuffer[1] != 0x00)
                    {
                        MessageBox.Show($"Errore Load KEY card", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }
                    // Autenticazione alla chiave
                    byte[] loadAuthApdu = ConvertHexStringToByteArray("FF860000050100056000");
                    outBValue = reader.Transmit(protocol, loadAuthApdu, 10, rcvPCI, receiveBuffer, receiveBuffer.Length);
                    if ((receiveBuffer.Length != 2) || (receiveBuffer[0] != 0x90) || receiveBuffer[1] != 0x00)
                    {
                        MessageBox.Show($"Errore Authenticate KEY card", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }

                    // Lettura UID card
                    byte[] readUIDApdu = ConvertHexStringToByteArray("FFB0000510");
                    // 18 bytes are 16 data bytes followed by the 2 status bytes, which is why the
                    // status is checked at indexes 16 and 17.
                    byte[] receiveUIDBuffer = new byte[18];
                    outBValue = reader.Transmit(protocol, readUIDApdu, 5, rcvPCI, receiveUIDBuffer, receiveUIDBuffer.Length);
                    if ((receiveUIDBuffer.Length != 18) || (receiveUIDBuffer[16] != 0x90) || receiveUIDBuffer[17] != 0x00)
                    {
                        MessageBox.Show($"Errore Read Binary card", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }
                    // Length minus 2 leaves out the status bytes. The 16 data bytes are decoded as
                    // UTF-8, and leading or trailing whitespace is trimmed.
                    var cardUID = System.Text.Encoding.UTF8.GetString(receiveUIDBuffer, 0, receiveUIDBuffer.Length - 2).Trim();
                    // The code is written into the existing CartaAddebito object, so that object
                    // must already exist when a card is read.
                    ParametriGestioneCorrente.CartaAddebito.Codice = cardUID;

                    // CartaVerifica must come first, because it replaces the card with the
                    // provider's record that ControlloCarta then checks. ControllaEntita runs
                    // whatever ControlloCarta returns.
                    CartaVerifica();
                    ControlloCarta();
                    ControllaEntita();
                    this.swLetturaCarta = false;
                }
            }

            /// <summary>
            /// Turns each pair of hex digits into one byte, parsed with the invariant culture. For
            /// example, "0A1B" gives {0x0A, 0x1B}. An empty string gives an empty array. An odd
            /// length throws ArgumentException, and a pair that is not hex makes byte.Parse throw
            /// FormatException.
            /// </summary>
            public byte[] ConvertHexStringToByteArray(string hexString)
            {
                if (hexString.Length % 2 != 0)
                {
                    throw new ArgumentException(string.Format(System.Globalization.CultureInfo.InvariantCulture, "The binary key cannot have an odd number of digits: {0}", hexString));
                }

                byte[] data = new byte[hexString.Length / 2];
                for (int index = 0; index < data.Length; index++)
                {
                    string byteValue = hexString.Substring(index * 2, 2);
                    data[index] = byte.Parse(byteValue, System.Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture);
                }

                return data;
            }


            /// <summary>
            /// The provider is queried only when a code is present, and the whole CartaAddebito
            /// object is replaced by bridator result.
            /// </summary>
            public void CartaVerifica()
            {
                if (!string.IsNullOrEmpty(ParametriGestioneCorrente.CartaAddebito.Codice))
                    ParametriGestioneCorrente.CartaAddebito = provider.CartaVerifica(ParametriGestioneCorrente);
            }
            #region COVERMANAGER
            /// <summary>
            /// Each property in this region stores its value in a backing field and raises
            /// OnPropertyChanged, so the controls bound in the CoverManager window refresh.
            /// </summary>
            public string CoverManagerApiKey
            {
                get { return this.covermanagerapikey; }
                set
                {
                    this.covermanagerapikey = value;
                    OnPropertyChanged(nameof(CoverManagerApiKey));
                }
            }

            /// <summary>
            /// Rebuilt on every CoverManager run from that day's download, sorted by the
            /// reservation's time text.
            /// </summary>
            public ObservableCollection<Reserv> ListaPrenotazioniCM
            {
                get { return this.listaprenotazionicm; }
                set
                {
                    this.listaprenotazionicm = value;
                    OnPropertyChanged(nameof(ListaPrenotazioniCM));
                }
            }
            public Reserv PrenotazioniCMCorrente
            {
                get { return this.prenotazionicmcorrente; }
                set
                {
                    this.prenotazionicmcorrente = value;
                    OnPropertyChanged(nameof(PrenotazioniCMCorrente));
                }
            }

            /// <summary>
            /// Built only once per view model. Each entry pairs a point id with a "resource-code"
            /// label, and these are the table choices for a reservation.
            /// </summary>
            public ObservableCollection<Libreria.Model.tabelle> ListaAssegnazioniCM
            {
                get { return this.listaassegnazionicm; }
                set
                {
                    this.listaassegnazionicm = value;
                    OnPropertyChanged(nameof(ListaAssegnazioniCM));
                }
            }
            public ObservableCollection<Libreria.Model.tabelle> ListaStatiCM
            {
                get { return this.listastaticm; }
                set
                {
                    this.listastaticm = value;
                    OnPropertyChanged(nameof(ListaStatiCM));
                }
            }
            /// <summary>
            /// Each switch setter reassigns the filter predicate, which makes the view re-evaluate
            /// every reservation. ListaPrenotazioniCMView must already exist, and CoverManager
            /// creates it before setting the switches.
            /// </summary>
            public bool swCancellateCM
            {
                get { return this.swcancellatecm; }
                set
                {
                    this.swcancellatecm = value;
                    ListaPrenotazioniCMView.Filter = new Predicate<object>(this.ListaPrenotazioniCMFiltroDati);
                    OnPropertyChanged(nameof(swCancellateCM));
                }
            }
            public bool swAttiveCM
            {
                get { return this.swattivecm; }
                set
                {
                    this.swattivecm = value;
                    ListaPrenotazioniCMView.Filter = new Predicate<object>(this.ListaPrenotazioniCMFiltroDati);
                    OnPropertyChanged(nameof(swAttiveCM));
                }
            }
            public bool swChiuseCM
            {
                get { return this.swchiusecm; }
                set
                {
                    this.swchiusecm = value;
                    ListaPrenotazioniCMView.Filter = new Predicate<object>(this.ListaPrenotazioniCMFiltroDati);
                    OnPropertyChanged(nameof(swChiuseCM));
                }
            }

            /// <summary>
            /// The timer is stopped for the whole operation and restarted on every path: with no
            /// API key, when a download returns null, and after the window closes. The status list
            /// is built only the first time.
            /// </summary>
            private void CoverManager()
            {
                this.ChiudiTimer();

                if (this.ListaStatiCM == null)
                    this.CaricaStatiCM();

                CoverManagerApiKey = ParametriGestioneCorrente.RisorsaCorrente.CoverManagerAPIKEY;
                if (string.IsNullOrEmpty(CoverManagerApiKey) == true)
                {
                    this.ImpostaTimer();
                    return;
                }

                //lettura lista ristoranti 
                string urlrestaurant = "restaurant/list/" + CoverManagerApiKey;
                // A null result skips the whole window, and only the timer restart runs.
                var listaristoranti = Sender<ListaRistoranti>.GetAsync(urlrestaurant);
                if (listaristoranti != null)
                {
                    string data = ParametriGestioneCorrente.DataLavoro.ToString("yyyy-MM-dd");
                    // Only the first restaurant returned for the key is queried. The working date,
                    // formatted yyyy-MM-dd, is used as both the start and the end of the range.
                    urlrestaurant = $"restaurant/get_reservs/{CoverManagerApiKey}/{listaristoranti.restaurants.FirstOrDefault().restaurant}/{data}/{data}";
                    var listaprenotazionicm = Sender<ListaPrenotazioni>.GetAsync(urlrestaurant);
                    if (listaprenotazionicm != null)
                    {
                        // Only points of type "T" are listed. Sorting by code length and then by
                        // code puts "T2" before "T10", which a plain text sort would not.
                        if (this.ListaAssegnazioniCM == null)
                        {
                            ListaAssegnazioniCM = new ObservableCollection<Libreria.Model.tabelle>();

                            foreach (var record in ListaRisorse)
                            {
                                foreach (var recordpa in ListaPuntiAddebito.Where(z => z.IdRisorse == record.Id && z.Tipo == "T").OrderBy(z => z.Codice.Length).ThenBy(z => z.Codice))
                                    ListaAssegnazioniCM.Add(new Libreria.Model.tabelle { Id = recordpa.Id, Descrizione = record.Descrizione + "-" + recordpa.Codice });
                            }
                        }

                        // A record whose IdMappatura matches no reservation in today's list is
                        // skipped. A match gets the table label and point id, so the window shows
                        // the current assignment.
                        if (ListaGestionePuntiAddebito != null && ListaGestionePuntiAddebito.Count > 0)
                        {
                            // Reservations already mapped to a point carry bridator table label and id,
                            // so the window shows the current assignment.
                            foreach (var record in ListaGestionePuntiAddebito.Where(z => z.IdMappatura != null))
                            {
                                var reservcm = listaprenotazionicm.reservs.Where(z => z.id_reserv == record.IdMappatura).FirstOrDefault();

                                if (reservcm != null)
                                {
                                    var recordpa = ListaPuntiAddebito.Where(z => z.Id == record.IdPuntiAddebito).FirstOrDefault();
                                    var risorse = ListaRisorse.Where(z => z.Id == recordpa.IdRisorse).FirstOrDefault();
                                    reservcm.tavolo = risorse.Descrizione + "-" + recordpa.Codice;
                                    reservcm.idpuntoaddebito = recordpa.Id;
                                }
                            }
                        }

                        ListaPrenotazioniCM = new ObservableCollection<Reserv>(listaprenotazionicm.reservs.OrderBy(z => z.time));
                        // The default view is the one WPF bindings on this collection use, so the
                        // filter set here applies to the window's list.
                        ListaPrenotazioniCMView = CollectionViewSource.GetDefaultView(ListaPrenotazioniCM);
                        ListaPrenotazioniCMView.Filter = new Predicate<object>(this.ListaPrenotazioniCMFiltroDati);

                        // A reservation whose status code is not in ListaStatiCM gets neither a
                        // status description nor a tooltip. Otherwise the tooltip gains one line
                        // for each field that is present.
                        foreach (var record in ListaPrenotazioniCM)
                        {
                            var stato = ListaStatiCM.Where(z => z.Codice == record.status).FirstOrDefault();
                            if (stato != null)
                            {
                                record.stato = ListaStatiCM.Where(z => z.Codice == record.status).FirstOrDefault().Descrizione;
                                record.tooltip = "Stato " + record.stato + Environment.NewLine;
                                if (string.IsNullOrEmpty(record.user_name) == false)
                                    record.tooltip = record.tooltip + "Cliente " + record.user_name + Environment.NewLine;
                                if (string.IsNullOrEmpty(record.coperti) == false)
                                    record.tooltip = record.tooltip + "Coperti " + record.coperti + Environment.NewLine;
                                if (string.IsNullOrEmpty(record.time) == false)
                                    record.tooltip = record.tooltip + "Ora prenotazione " + record.time + Environment.NewLine;
                                if (string.IsNullOrEmpty(record.email) == false)
                                    record.tooltip = record.tooltip + "Email " + record.email + Environment.NewLine;
                                if (string.IsNullOrEmpty(record.user_phone) == false)
                                    record.tooltip = record.tooltip + "Telefono " + record.user_phone + Environment.NewLine;
                                if (string.IsNullOrEmpty(record.commentary_client) == false)
                                    record.tooltip = record.tooltip + "Note " + record.commentary_client + Environment.NewLine;
                                if (string.IsNullOrEmpty(record.tables) == false)
                                    record.tooltip = record.tooltip + "Tavoli " + record.tables + Environment.NewLine;
                                if (string.IsNullOrEmpty(record.commentary_restaurant) == false)
                                {
                                    // A blank line separates the restaurant's note from the client
                                    // details, and no newline follows the note.
                                    record.tooltip += Environment.NewLine;
                                    record.tooltip = record.tooltip + "Note ristorante " + record.commentary_restaurant;
                                }
                            }

                        }

                        //imposta attive di default
                        swAttiveCM = true;
                        swChiuseCM = false;
                        swCancellateCM = false;
                        // The window receives this instance as its model. ShowDialog blocks until
                        // it closes, so the reload and the timer restart happen only after the
                        // user has finished.
                        WCoverManager window = new WCoverManager(this);
                        window.WindowStartupLocation = WindowStartupLocation.CenterScreen;
                        window.ShowDialog();

                        //forza ricaricamento alla chiusura della finestra
                        CaricaPuntiAddebitoSala();

                    }
                }

                this.ImpostaTimer();
            }

            /// <summary>
            /// Debug mode always allows the command. Otherwise it depends on module 66 being active
            /// on the working date.
            /// </summary>
            private bool CanCoverManager()
            {
                if (InfoGlobali.ModalitaDebug == true)
                    return true;

                if (Varie.controlloattivazionemodulo(66, ParametriGestioneCorrente.DataLavoro) != true)
                    return false;

                return true;
            }

            /// <summary>
            /// "S" seats the selected reservation and then sends bridator table code. "C" sends the
            /// current bill as paid. Any other value does nothing, and nothing is sent without an
            /// API key.
            /// </summary>
            public async void CoverManagerPost(string parameter)
            {
                // Used only to negate type "A" detail rows. For example, Valore 5 is sent as
                // "-5.00".
                decimal quantita = -1;
                CoverManagerApiKey = ParametriGestioneCorrente.RisorsaCorrente.CoverManagerAPIKEY;
                if (string.IsNullOrEmpty(CoverManagerApiKey) == true)
                    return;

                string url = string.Empty;

                if (parameter == "S")
                {
                    url = "/api/reserv/sit_client";
                    var rst = new RequestSitClient();
                    rst.id_reserv = PrenotazioniCMCorrente.id_reserv;
                    // The seat request is awaited before the table update is sent, so the two
                    // calls reach the service in that order. Neither response is examined.
                    var r = await Sender<Response>.PostAsync(rst, url, CoverManagerApiKey);

                    url = "/api/reserv/update_table";
                    var tav = new RequestUpdateTable();
                    tav.id_reserv = PrenotazioniCMCorrente.id_reserv;
                    // Sends the point's own Codice, not the "resource-code" label shown in the
                    // window. PrenotazioniCMCorrente must have an idpuntoaddebito that matches a
                    // point.
                    tav.tables = ListaPuntiAddebito.Where(z => z.Id == PrenotazioniCMCorrente.idpuntoaddebito).FirstOrDefault().Codice;
                    var rt = await Sender<Response>.PostAsync(tav, url, CoverManagerApiKey);

                    return;
                }

                if (parameter == "C")
                {
                    url = "/api/reserv/set_ticket";
                    var conto = new Conto();
                    // The ticket is tied to the reservation through the IdMappatura of the current
                    // charge record.
                    conto.id_reserv = ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdMappatura;
                    conto.items = new List<Item>();
                    conto.payments = new List<LibreriaWS.Models.CoverManager.Payment>();

                    // Without a component booking, items come from the till's detail rows.
                    // Otherwise they come from the charges. Charges send the unit price less the
                    // discount: for example, Valore 10, Sconto 2 and Quantita 3 give unit "8.00"
                    // and total "24.00".
                    if (ParametriGestioneCorrente.GestionePuntiAddebitoCorrente.IdPrenotazioniComponenti.IsNullOrZero() == true)
                    {
                        foreach (var record in ParametriGestioneCorrente.CassaCorrente.ListaDettaglio)
                        {
                            var dett = new Item();
                            dett.productName = record.Descrizione;
                            if (record.Tipo == "A")
                            {
                                dett.amount = "1";
                                dett.unitPrice = ConvertDecimaToStringCM(record.Valore * quantita);
                                dett.totalPrice = ConvertDecimaToStringCM(record.Valore * quantita);
                            }
                            else
                            {
                                dett.amount = record.Quantita.ToString();
                                dett.unitPrice = ConvertDecimaToStringCM(record.ValoreUnitario);
                                dett.totalPrice = ConvertDecimaToStringCM(record.Valore);
                            }

                            conto.items.Add(dett);
                        }
                    }
                    else
                    {
                        foreach (var record in ParametriGestioneCorrente.CassaCorrente.ListaAddebiti)
                        {
                            var dett = new Item();
                            dett.productName = record.DescrizioneServizio;
                            dett.amount = record.Quantita.ToString();
                            dett.unitPrice = ConvertDecimaToStringCM(record.Valore - record.Sconto);
                            dett.totalPrice = ConvertDecimaToStringCM((record.Valore - record.Sconto) * record.Quantita);
                            conto.items.Add(dett);
                        }
                    }
                    
                    // A document-level discount is added as one extra negative item named
                    // "Sconto". For example, a discount of 4.5 is sent as "-4.50".
                    if (ParametriGestioneCorrente.CassaCorrente.Sconto.IsNullOrZero() == false)
                    {
                        var sconto = ParametriGestioneCorrente.CassaCorrente.Sconto * -1;
                        var dett = new Item();
                        dett.productName = "Sconto";
                        dett.amount = "1";
                        dett.unitPrice = ConvertDecimaToStringCM(sconto);
                        dett.totalPrice = ConvertDecimaToStringCM(sconto);
                        conto.items.Add(dett);
                    }

                    // One payment is sent per entry in ListaIncassi, with its description as the
                    // payment type.
                    foreach (var record in ParametriGestioneCorrente.CassaCorrente.ListaIncassi)
                    {
                        var p = new LibreriaWS.Models.CoverManager.Payment();
                        p.type = record.Descrizione;
                        p.amount = ConvertDecimaToStringCM(record.Valore);
                        conto.payments.Add(p);
                    }

                    // The print date is the current clock time, and the status is always "PAID".
                    // The total is TotaleDocumento, not a sum of the items sent.
                    conto.printDate = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss");
                    conto.status = "PAID";
                    conto.total = ConvertDecimaToStringCM(ParametriGestioneCorrente.CassaCorrente.TotaleDocumento);
                    var r = await Sender<Response>.PostAsync(conto, url, CoverManagerApiKey);
                }

                return;
            }


            /// <summary>
            /// Null or zero gives "0.00". Otherwise the value is formatted to two decimals in the
            /// current culture and commas are replaced with dots. For example, 1234.5 under a
            /// comma-decimal culture becomes "1234,50" and then "1234.50". The "0.00" format adds
            /// no group separator, so only the decimal comma is affected.
            /// </summary>
            private string ConvertDecimaToStringCM(decimal? valore)
            {
                if (valore.IsNullOrZero() == true)
                    return "0.00";

                var risultato = valore.Value.ToString("0.00").Replace(",", ".");
                return risultato;
            }
            /// <summary>
            /// The codes are strings compared directly with Reserv.status. The status switch filter
            /// groups these same codes, so adding a code here also means placing it in one of those
            /// groups.
            /// </summary>
            private void CaricaStatiCM()
            {
                this.ListaStatiCM = new ObservableCollection<Libreria.Model.tabelle>();
                this.ListaStatiCM.Add(new Libreria.Model.tabelle { Codice = "-5", Descrizione = "Non completato" });
                this.ListaStatiCM.Add(new Libreria.Model.tabelle { Codice = "-4", Descrizione = "Revisionata" });
                this.ListaStatiCM.Add(new Libreria.Model.tabelle { Codice = "-3", Descrizione = "No show" });
                this.ListaStatiCM.Add(new Libreria.Model.tabelle { Codice = "-2", Descrizione = "Annullata dal cliente" });
                this.ListaStatiCM.Add(new Libreria.Model.tabelle { Codice = "-1", Descrizione = "Cancellata dal ristorante" });
                this.ListaStatiCM.Add(new Libreria.Model.tabelle { Codice = "0", Descrizione = "Pendente" });
                this.ListaStatiCM.Add(new Libreria.Model.tabelle { Codice = "1", Descrizione = "Confermata" });
                this.ListaStatiCM.Add(new Libreria.Model.tabelle { Codice = "2", Descrizione = "Riconfermata" });
                this.ListaStatiCM.Add(new Libreria.Model.tabelle { Codice = "3", Descrizione = "Seduta" });
                this.ListaStatiCM.Add(new Libreria.Model.tabelle { Codice = "4", Descrizione = "Arrivo" });
                this.ListaStatiCM.Add(new Libreria.Model.tabelle { Codice = "5", Descrizione = "Liberato" });
                this.ListaStatiCM.Add(new Libreria.Model.tabelle { Codice = "6", Descrizione = "Conto richiesto" });
            }

            /// <summary>
            /// Statuses form three groups: -5 to 0 are cancelled, 1 to 4 are active, and 5 and 6
            /// are closed. Each switch that is off hides bridator group, and a status outside these
            /// codes is always shown.
            /// </summary>
            private bool ListaPrenotazioniCMFiltroDati(object item)
            {
                // Any item that is not a Reserv is hidden.
                Reserv z = item as Reserv;
                if (z == null)
                    return false;

                if (this.swCancellateCM == false)
                {
                    if (z.status == "-5" || z.status == "-4" || z.status == "-3" || z.status == "-2" || z.status == "-1" || z.status == "0")
                        return false;
                }
                if (this.swAttiveCM == false)
                {
                    if (z.status == "1" || z.status == "2" || z.status == "3" || z.status == "4")
                        return false;
                }
                if (this.swChiuseCM == false)
                {
                    if (z.status == "5" || z.status == "6")
                        return false;
                }

                return true;
            }
            #endregion COVERMANAGER
        }
}
