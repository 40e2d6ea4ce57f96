/*
 * Holds the part of the channel manager view model that exchanges availability and room types with
 * BookingExpert, exposes the state the screens bind to, and routes the button panel to the
 * configuration, send, event and log pages. Each public property with a backing field raises
 * PropertyChanged through OnPropertyChanged, so WPF bindings refresh when a page or a send method
 * replaces a list or a value. The navigation methods reload Parametri for StrutturaCorrente from
 * the provider before opening a page, and the send methods then read the Parametri and
 * Parametriinvio loaded that way. Where swscheduler is checked, it decides whether messages go
 * into the Resoconto text or into message boxes.
 */
using ChannelManager.DataAccess;
using ChannelManager.Model;
using Controlli;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Tabelle;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Data;
using System.Windows.Input;
using LibreriaHotel;
using LibreriaHotel.Model;
using LibreriaWS;
using System.IO;
using System.ServiceModel;
using System.Xml.Serialization;
using System.Net.Sockets;
using ChannelManager.Model.VerticalBooking;
using Main;
using ChannelManager.Model.RateTiger;
using ChannelManager.Model.Sysdat;
using System.Xml.Linq;
using Libreria.Seam;
using Libreria.LibreriaJson;
using WPFChannelManager;
using ChannelManager.Model.WuBook;
using Libreria.HotelBB;
using ChannelManager.Model.HotelBB;
using System.Windows.Forms;
using static System.Windows.Forms.VisualStyles.VisualStyleElement.TrackBar;
using ChannelManager.Model.OctoTiger;
using ChannelManager.Model.HotelM;
using ChannelManager.Model.HotelMb10;
using Libreria.MailLibreria;
using ChannelManager.Model.BookingExpert;
using ShowInformation;
using ChannelManager.Model.CS;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Sends one Disponibilita record to BookingExpert as a single availability notification
        /// covering Data through DataFine, and reports a failure in the response. It builds the
        /// request, serializes it with XmlSerializer, posts it through Sender with the "sendavail"
        /// action, and then checks the reply in two ways. Nothing is sent unless at least one room
        /// type in Parametriinvio.ListaTipologie is marked as selected.
        /// </summary>
        private void TrasmettiDisponibilitaBookingExpert(Disponibilita dispon)
        {
            if (Parametriinvio.ListaTipologie.Where(x => x.Selezione).Count() != 0)
            {
                int numeventi = 0;
                // The POS block carries two Source entries: one with the BookingExpert user and
                // password, and one with the hotel code from Parametri.
                ChannelManager.Model.BookingExpert.OTA_HotelAvailNotifRQ request = new ChannelManager.Model.BookingExpert.OTA_HotelAvailNotifRQ();
                request.POS = new ChannelManager.Model.BookingExpert.POS_Type();
                request.POS.Source = new List<SourceType>();
                ChannelManager.Model.BookingExpert.RequestorID req = new ChannelManager.Model.BookingExpert.RequestorID();
                req.Type = "10";
                req.ID = userbookingexpert;
                req.MessagePassword = pwdbookingexpert;
                request.POS.Source.Add(new SourceType() { RequestorID = req });
                ChannelManager.Model.BookingExpert.RequestorID hotelid = new ChannelManager.Model.BookingExpert.RequestorID();
                hotelid.Type = "4";
                hotelid.ID = Parametri.CodiceHotel;
                request.POS.Source.Add(new SourceType() { RequestorID = hotelid });
                request.AvailStatusMessages = new List<AvailStatusMessage>();
                ChannelManager.Model.BookingExpert.AvailStatusMessage msg = new ChannelManager.Model.BookingExpert.AvailStatusMessage();
                // Negative residual availability is clamped before sending. For example, a Residue
                // of -2 is sent as BookingLimit "0", and a Residue of 3 is sent as "3".
                int n = Libreria.FunzioniNumeriche.ToInt(dispon.Residue);
                if (n < 0)
                    n = 0;
                msg.BookingLimit = n.ToString();
                // The text is appended to Resoconto before the request is posted, so the log line
                // appears even when the send later fails.
                Resoconto += "Inviato " + msg.BookingLimit + " per la tipologia " + Parametri.ListaTipologie.FirstOrDefault(x => x.Id == dispon.IdTipologieRisorse).Descrizione + "per la data " + dispon.Data.ToString("dd/MM/yyyy") + Environment.NewLine;
                msg.StatusApplicationControl = new ChannelManager.Model.BookingExpert.StatusApplicationControl();
                msg.StatusApplicationControl.Start = dispon.Data.ToString("yyyy-MM-dd");
                msg.StatusApplicationControl.End = dispon.DataFine.ToString("yyyy-MM-dd");
                // The channel-side room code is the IdChannelManager of the local type whose Id
                // matches the record. The lookup uses Parametri.ListaTipologie, not the selection
                // list checked at the top of the method.
                msg.StatusApplicationControl.InvTypeCode = parametri.ListaTipologie.FirstOrDefault(x => x.Id == dispon.IdTipologieRisorse).IdChannelManager.ToString();
                request.AvailStatusMessages.Add(msg);
                XmlSerializer ser = new XmlSerializer(request.GetType());
                StringWriter sw = new StringWriter();
                ser.Serialize(sw, request);
                string response = Sender.BookingExpertSendRequest(sw.ToString(), "sendavail");
                XDocument root = XDocument.Parse(response);
                // The first form of error is an ErrorMessage attribute on the root element of the
                // reply. When it is present, the message names the date and the room type and the
                // method stops.
                XAttribute Error = root.Root.Attribute("ErrorMessage");
                if (Error != null)
                {
                    string messaggioerrore = "Errore invio disponibilità data " + dispon.Data.ToString() + " tipologia " + parametri.ListaTipologie.FirstOrDefault(x => x.Id == dispon.IdTipologieRisorse).Descrizione + Environment.NewLine + Error.Value;
                    if (swscheduler)
                        Resoconto += messaggioerrore + Environment.NewLine;
                    else
                        System.Windows.MessageBox.Show(messaggioerrore);
                    return;
                }
                // The first Errors element found anywhere in the response is reported, and only
                // bridator first Error value.
                var ErroriInvio = XMLHelper.getDescendants(root, "Errors").FirstOrDefault();
                if (ErroriInvio != null)
                {
                    // Only the first Error value under the Errors element is shown. Together with
                    // the early return above, a single send reports at most one problem.
                    string valore = XMLHelper.getDescendantValue(ErroriInvio, "Error");
                    if (swscheduler)
                        Resoconto += valore + Environment.NewLine;
                    else
                        System.Windows.MessageBox.Show(valore);
                    return;
                }
            }
        }
        /// <summary>
        /// Fetches the hotel's room types from BookingExpert and lets the user map each one onto a
        /// local room type. For every RoomType in the reply, it opens a dialog and records the
        /// chosen mapping in Parametri.ListaTipologie. Once the loop finishes, it saves the
        /// configuration through AggiornaConfigurazione.
        /// </summary>
        public void RichiediTipologieBookingExpert()
        {
            ChannelManager.Model.BookingExpert.HotelDescriptionRQ request = new ChannelManager.Model.BookingExpert.HotelDescriptionRQ();
            request.Authentication = new ChannelManager.Model.BookingExpert.Authentication();
            request.Authentication.HotelCode = Parametri.CodiceHotel;
            request.Authentication.Username = userbookingexpert;
            request.Authentication.Password = pwdbookingexpert;
            string xmlns = "http://www.opentravel.org/OTA/2003/05";
            // The request is serialized with the OTA namespace string above as its default
            // namespace.
            XmlSerializer ser = new XmlSerializer(typeof(ChannelManager.Model.BookingExpert.HotelDescriptionRQ), xmlns);
            StringWriter sw = new StringWriter();
            ser.Serialize(sw, request);
            sw.Flush();
            sw.Close();
            string response = Sender.BookingExpertSendRequest(sw.ToString(), "gettipol");
            if (response != null)
            {
                XmlSerializer ser2 = new XmlSerializer(response.GetType());
                // The raw reply is written to a file under PercorsoTelematici, named with a
                // ddMMyyyyHHmmss timestamp, before it is parsed.
                string percorso_completo = PercorsoTelematici + "\\reservationsBE" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
                StreamWriter fileout = new StreamWriter(percorso_completo);
                fileout.Write(response);
                fileout.Flush();
                fileout.Close();
                XDocument root = XDocument.Parse(response);
                // Only the first Hotel element and its first RoomTypes element are read.
                XElement Hotel = XMLHelper.getDescendants(root, "Hotel").FirstOrDefault();
                XElement roomtypes = XMLHelper.getDescendants(Hotel, "RoomTypes").FirstOrDefault();
                foreach (XElement el in XMLHelper.getDescendants(roomtypes, "RoomType"))
                {
                    string tipo = XMLHelper.GetAttributeValue(el, "Code");
                    // The Code attribute must be an integer, because int.Parse throws on any other
                    // text.
                    IdTipologia = int.Parse(tipo);
                    DescrizioneTipologia = XMLHelper.GetAttributeValue(el, "Name");
                    // IdTipologia and DescrizioneTipologia describe the remote type for the
                    // dialog, which receives this view model. IdTipologiaScelta is cleared so that
                    // a choice from the previous room type cannot carry over.
                    IdTipologiaScelta = null;
                    WPFChannelManagerTipologie wchat = new WPFChannelManagerTipologie(this);
                    if (wchat.ShowDialog() == true)
                    {
                        Tipologierisorse th = Parametri.ListaTipologie.FirstOrDefault(x => x.Id == IdTipologiaScelta);
                        if (th != null)
                        {
                            // The remote code goes into the main IdChannelManager slot when that
                            // slot is empty or already holds this code. Otherwise it goes into the
                            // first empty slot among IdChannelManager1 to 4, unless one of those
                            // slots already has it. For example, with main slot 5, a remote code
                            // of 7, and slot 1 empty, slot 1 becomes 7. When all four extra slots
                            // are full, the code is not stored.
                            if (Libreria.FunzioniNumeriche.IsNullOrZero(th.IdChannelManager) || th.IdChannelManager == IdTipologia)
                                th.IdChannelManager = IdTipologia;
                            else
                            {
                                if (th.IdChannelManager1 != IdTipologia && th.IdChannelManager2 != IdTipologia && th.IdChannelManager3 != IdTipologia && th.IdChannelManager4 != IdTipologia)
                                {
                                    if (Libreria.FunzioniNumeriche.IsNullOrZero(th.IdChannelManager1))
                                        th.IdChannelManager1 = IdTipologia;
                                    else if (Libreria.FunzioniNumeriche.IsNullOrZero(th.IdChannelManager2))
                                        th.IdChannelManager2 = IdTipologia;
                                    else if (Libreria.FunzioniNumeriche.IsNullOrZero(th.IdChannelManager3))
                                        th.IdChannelManager3 = IdTipologia;
                                    else if (Libreria.FunzioniNumeriche.IsNullOrZero(th.IdChannelManager4))
                                        th.IdChannelManager4 = IdTipologia;
                                }
                            }
                        }
                    }
                    else
                    {
                        // If the dialog's DialogResult is false, the method returns before
                        // AggiornaConfigurazione. Mappings made earlier in the loop stay on
                        // Parametri in memory but are not saved by this call.
                        if (wchat.DialogResult == false)
                            return;
                    }
                }
                AggiornaConfigurazione();
            }
        }
        /// <summary>
        /// This writes the resoconto backing field directly, so no PropertyChanged notification for
        /// Resoconto is raised here.
        /// </summary>
        public void InviaRiceviDatiCS()
        {
            resoconto = provider.inviariceviCS();
        }
        public ObservableCollection<ChannelManager.Model.LogScheduler> EventiScheduler
        {
            get
            {
                return eventischeduler;
            }
            set
            {
                eventischeduler = value;
                OnPropertyChanged("EventiScheduler");
            }
        }

        /// <summary>
        /// RichiamoLog sets both DaScheduler and AScheduler to the current time before it opens the
        /// scheduler log page.
        /// </summary>
        public DateTime DaScheduler
        {
            get { return dascheduler; }
            set
            {
                dascheduler = value;
                OnPropertyChanged("DaScheduler");
            }
        }

        public DateTime AScheduler
        {
            get { return ascheduler; }
            set
            {
                ascheduler = value;
                OnPropertyChanged("AScheduler");
            }
        }

        public ObservableCollection<ChannelManager.Model.Evento> Eventi
        {
            get
            {
                return eventi;
            }
            set
            {
                eventi = value;
                OnPropertyChanged("Eventi");
            }
        }

        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// This is a plain auto-property, so changes to it do not notify the bindings.
        /// </summary>
        public bool swSalvaFiles { get; set; }
        


        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get
            {
                return listastrutture;
            }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }

        public Strutturericettive StrutturaCorrente
        {
            get
            {
                return strutturacorrente;
            }
            set
            {
                strutturacorrente = value;
                OnPropertyChanged("StrutturaCorrente");
            }
        }

        public PannelloBottoni Pannello { get; set; }

        public Anagrafica AnagraficaAzienda
        {
            get
            {
                return anagraficaazienda;
            }
            set
            {
                anagraficaazienda = value;
                OnPropertyChanged("AnagraficaAzienda");
            }
        }

        /// <summary>
        /// In scheduler mode, the send methods append both progress lines and error text here. The
        /// setter notifies the bindings each time text is added.
        /// </summary>
        public string Resoconto
        {
            get
            {
                return resoconto;
            }
            set
            {
                resoconto = value;
                OnPropertyChanged("Resoconto");
            }
        }

        public Obvitix DatiGeneraliHotel { get; set; }

        public ParametriConfigurazione Parametri
        {
            get
            {
                return parametri;
            }
            set
            {
                parametri = value;
                OnPropertyChanged("Parametri");
            }
        }

        public Parametriinvio Parametriinvio
        {
            get
            {
                return parametriinvio;
            }
            set
            {
                parametriinvio = value;
                OnPropertyChanged("Parametriinvio");
            }
        }

        public Parametriricezione Parametriricezione
        {
            get
            {
                return parametriricezione;
            }
            set
            {
                parametriricezione = value;
                OnPropertyChanged("Parametriricezione");
            }
        }
        public ObservableCollection<Tabelle> ListaChannel
        {
            get
            {
                return listachannel;
            }
            set
            {
                listachannel = value;
                OnPropertyChanged("ListaChannel");
            }
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiInvio
        {
            get
            {
                return listatipiinvio;
            }
            set
            {
                listatipiinvio = value;
                OnPropertyChanged("ListaTipiInvio");
            }
        }

        public string PercorsoTelematici { get; set; }

        /// <summary>
        /// IdTipologia, DescrizioneTipologia and IdTipologiaScelta carry the remote room type being
        /// mapped and the user's local choice between RichiediTipologieBookingExpert and its
        /// dialog.
        /// </summary>
        public int IdTipologia
        {
            get
            {
                return idtipologia;
            }
            set
            {
                idtipologia = value;
                OnPropertyChanged("IdTipologia");
            }
        }

        public string CodTipoChannel
        {
            get
            {
                return codtipochannel;
            }
            set
            {
                codtipochannel = value;
                OnPropertyChanged("CodTipoChannel");
            }
        }

        public string CodiceTipologia
        {
            get
            {
                return codicetipologia;
            }
            set
            {
                codicetipologia = value;
                OnPropertyChanged("CodiceTipologia");
            }
        }

        public string DescrizioneTipologia
        {
            get
            {
                return descrizionetipologia;
            }
            set
            {
                descrizionetipologia = value;
                OnPropertyChanged("DescrizioneTipologia");
            }
        }

        /// <summary>
        /// This is nullable, so null means no local type has been chosen for the current remote
        /// type.
        /// </summary>
        public int? IdTipologiaScelta
        {
            get
            {
                return idtipologiascelta;
            }
            set
            {
                idtipologiascelta = value;
                OnPropertyChanged("IdTipologiaScelta");
            }
        }

        public int? IdAgenziaScelta
        {
            get
            {
                return idagenziascelta;
            }
            set
            {
                idagenziascelta = value;
                OnPropertyChanged("IdAgenziaScelta");
            }
        }

        public ObservableCollection<Servizi> ListaArrangiamentiFiltro
        {
            get
            {
                return listaarrangiamentifiltro;
            }
            set
            {
                listaarrangiamentifiltro = value;
                OnPropertyChanged("ListaArrangiamentiFiltro");
            }
        }

        /// <summary>
        /// Each assignment fetches the default view of ListaPrezzi again and reattaches
        /// ListaPrezziFiltro. Setting Filter makes the view re-evaluate its items, so the price
        /// grid follows the new arrangement. Nothing is filtered while Parametriinvio or its price
        /// list is still null.
        /// </summary>
        public Servizi ArrangiamentoFiltro
        {
            get
            {
                return arrangiamentofiltro;
            }
            set
            {
                arrangiamentofiltro = value;
                OnPropertyChanged("ArrangiamentoFiltro");
                if (Parametriinvio != null && Parametriinvio.ListaPrezzi != null)
                {
                    ListaPrezziView = CollectionViewSource.GetDefaultView(Parametriinvio.ListaPrezzi);
                    ListaPrezziView.Filter = new Predicate<object>(ListaPrezziFiltro);
                }
            }
        }

        public ObservableCollection<Tipologierisorse> ListaTipologieFiltro
        {
            get
            {
                return listatipologiefiltro;
            }
            set
            {
                listatipologiefiltro = value;
                OnPropertyChanged("ListaTipologieFiltro");
            }
        }

        /// <summary>
        /// A change of room type refilters both the price view and the availability view. Both
        /// views use the same ListaPrezziFiltro predicate.
        /// </summary>
        public Tipologierisorse TipologiaFiltro
        {
            get
            {
                return tipologiafiltro;
            }
            set
            {
                tipologiafiltro = value;
                OnPropertyChanged("TipologiaFiltro");
                if (Parametriinvio != null && Parametriinvio.ListaPrezzi != null)
                {
                    ListaPrezziView = CollectionViewSource.GetDefaultView(Parametriinvio.ListaPrezzi);
                    ListaPrezziView.Filter = new Predicate<object>(ListaPrezziFiltro);
                }
                if (Parametriinvio != null && Parametriinvio.ListaDisponibilita != null)
                {
                    ListaDisponibilitaView = CollectionViewSource.GetDefaultView(Parametriinvio.ListaDisponibilita);
                    ListaDisponibilitaView.Filter = new Predicate<object>(ListaPrezziFiltro);
                }
            }
        }

        public ObservableCollection<Prenotazioni> ListaPrenotazioni
        {
            get
            {
                return listaprenotazioni;
            }
            set
            {
                listaprenotazioni = value;
                OnPropertyChanged("ListaPrenotazioni");
            }
        }

        /// <summary>
        /// These private members are initialized here, at construction, and are not changed by any
        /// code shown in this part.
        /// </summary>
        private int bookedrate { get; set; }
        private bool swnuoveoperazioni = false;
        private string hotelbbUrl = "https://www.hbb.bz/channelmanager/application/api.php";
        private string ApiKey = "HOTELBB_API_KEY";
        private string pmsCodeSysdat = "DR";


        /// <summary>
        /// Sets up the provider, the structures, the shared folder path and the fixed channel
        /// lists. StrutturaCorrente takes the first structure returned, so CaricaStrutture must
        /// return at least one, or the indexer throws.
        /// </summary>
        public ChannelManagerVVM(ChannelManagerProvider provider)
        {
            this.provider = provider;
            //Strutture
            ListaStrutture = this.provider.CaricaStrutture();
            StrutturaCorrente = ListaStrutture[0];
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            // This UNC path is built from the global server name and shared folder. It is the
            // folder where the BookingExpert room-type replies are saved.
            PercorsoTelematici = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\ChannelManager";
            //Channel        
            ListaChannel = new ObservableCollection<Tabelle>();
            // The Codice values are the strings that the switch statements compare with
            // Parametri.Tipo. For the "CS" entry, the description is different from the code.
            ListaChannel.Add(new Tabelle() { Codice = "SimpleBooking", Descrizione = "SimpleBooking" });
            ListaChannel.Add(new Tabelle() { Codice = "Hermes", Descrizione = "Hermes" });
            ListaChannel.Add(new Tabelle() { Codice = "SolTourism", Descrizione = "SolTourism" });
            ListaChannel.Add(new Tabelle() { Codice = "RateTiger", Descrizione = "RateTiger" });
            ListaChannel.Add(new Tabelle() { Codice = "VerticalBooking", Descrizione = "VerticalBooking" });
            ListaChannel.Add(new Tabelle() { Codice = "ParityRate", Descrizione = "ParityRate" });
            ListaChannel.Add(new Tabelle() { Codice = "WuBook", Descrizione = "WuBooK" });
            ListaChannel.Add(new Tabelle() { Codice = "HotelBB", Descrizione = "HotelBB" });
            ListaChannel.Add(new Tabelle() { Codice = "HotelManagement", Descrizione = "HotelManagement" });
            ListaChannel.Add(new Tabelle() { Codice = "OctoRate", Descrizione = "OctoRate" });
            ListaChannel.Add(new Tabelle() { Codice = "BookingExpert", Descrizione = "BookingExpert" });
            ListaChannel.Add(new Tabelle() { Codice = "SiteMinder", Descrizione = "SiteMinder" });
            ListaChannel.Add(new Tabelle() { Codice = "CS", Descrizione = "ZenleVex" });
            ListaChannel.Add(new Tabelle() { Codice = "Sysdat", Descrizione = "Sysdat" });

            //Tipi invio
            ListaTipiInvio = new ObservableCollection<Tabelle>();
            // The empty first entry lets the send type be left unset.
            ListaTipiInvio.Add(new Tabelle() { Codice = "", Descrizione = "" });
            ListaTipiInvio.Add(new Tabelle() { Codice = "NC", Descrizione = "Escludi inserimenti/cancellazioni da channel" });
            ListaTipiInvio.Add(new Tabelle() { Codice = "TT", Descrizione = "Qualsiasi variazione" });

            if (!Directory.Exists(PercorsoTelematici))
                Directory.CreateDirectory(PercorsoTelematici);
            // The view model starts in interactive mode, so errors go to message boxes until
            // something sets swscheduler.
            swscheduler = false;
        }

        protected void OnPropertyChanged(string propertyName)
        {
            // The null check covers the case where no binding has subscribed yet.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Rebuilds the button panel from scratch: it clears the panel, makes sure it is visible,
        /// resets the active button, and adds the navigation buttons in display order. Each
        /// navigation target hides the panel, and EsciPageSecondaria shows it again.
        /// </summary>
        internal void CreaPannello()
        {

            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed)
                Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Configurazione", new Action(RichiamoConfigurazione));
            Pannello.AggiungiBottone("Ricezione", new Action(RichiamoRicezione));
            Pannello.AggiungiBottone("Trasmissione Disponibilità", new Action(RichiamoTrasmissioneDisponibilità));
            Pannello.AggiungiBottone("Trasmissione Prezzi", new Action(RichiamoTrasmissionePrezzi));
            Pannello.AggiungiBottone("Eventi", new Action(RichiamoEventi));
            Pannello.AggiungiBottone("LogScheduler", new Action(RichiamoLog));
            // The Duplicati button is added only when the global usage licence equals one of these
            // two values.
            if (Libreria.InfoGlobali.LicenzaUso == "9999" || Libreria.InfoGlobali.LicenzaUso == "792")
                Pannello.AggiungiBottone("Duplicati", new Action(RichiamoDuplicati));
        }

        private void RichiamoTrasmissionePrezzi()
        {
            GestioneTariffe();
        }

        private void RichiamoTrasmissioneDisponibilità()
        {
            // The configuration is reloaded for the current structure on every visit, so the page
            // reflects changes saved since the last visit.
            Parametri = provider.CaricaDatiConfigurazione(StrutturaCorrente.Id);
            // Some channels load send data with an extra length argument, and each channel names
            // bridator own; any type not listed uses the default overload.
            switch (Parametri.Tipo)
            {
                case "VerticalBooking": Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 15); break;
                case "HotelBB": Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 32); break;
                case "RateTiger": Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 15); break;
                case "SiteMinder": Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 15); break;
                case "Sysdat": Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 15); break;
                default: Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id); break;
            }
            // The default price list for availability is the one with the lowest IdChannelManager.
            // It is null when ListaListini is empty.
            Parametriinvio.ListinoDisponibilita = Parametriinvio.ListaListini.OrderBy(x => x.IdChannelManager).FirstOrDefault();
            GestioneDisponibilita();
        }

        private void RichiamoEventi()
        {
            // The event range starts as today to today, and the events are loaded before the page
            // opens.
            Parametri = provider.CaricaDatiConfigurazione(StrutturaCorrente.Id);
            Parametriricezione = new Parametriricezione();
            Parametriricezione.DataInizio = DateTime.Now;
            Parametriricezione.DataFine = DateTime.Now;
            GetEventi();
            InfoPage.VediPage<UCChannelManagerEventi>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }

        private void RichiamoLog()
        {
            DaScheduler = DateTime.Now;
            AScheduler = DateTime.Now;
            // Here the page opens before GetEventiScheduler runs. This is the reverse of the order
            // used in RichiamoEventi.
            InfoPage.VediPage<UCChannelManagerScheduler>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
            GetEventiScheduler();
        }

        public void GetEventi()
        {
            // Both dates are nullable and are cast directly, so GetEventi needs Parametriricezione
            // set with both dates filled in. RichiamoEventi sets them both to the current time
            // first.
            Eventi = provider.GetEventi((DateTime)Parametriricezione.DataInizio, (DateTime)Parametriricezione.DataFine);
        }

        private void RichiamoConfigurazione()
        {
            Parametri = provider.CaricaDatiConfigurazione(StrutturaCorrente.Id);
            // The SolTourism token is chosen from the hotel code before the configuration page is
            // shown.
            ImpostaToken(Parametri.CodiceHotel);
            InfoPage.VediPage<UCChannelManagerConfigurazione>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Sets TokenSolTourism by looking up the hotel code in a fixed table. Any code that is not
        /// listed, including null, gets the default token.
        /// </summary>
        private void ImpostaToken(string codiceHotel)
        {
            switch (codiceHotel)
            {
                case "21": TokenSolTourism = "SOLTOURISM_TOKEN_21"; break;
                case "55": TokenSolTourism = "SOLTOURISM_TOKEN_55"; break;
                case "35": TokenSolTourism = "SOLTOURISM_TOKEN_35"; break;
                case "83": TokenSolTourism = "SOLTOURISM_TOKEN_83"; break;
                case "389": TokenSolTourism = "SOLTOURISM_TOKEN_389"; break;
                case "328": TokenSolTourism = "SOLTOURISM_TOKEN_328"; break;
                case "402": TokenSolTourism = "SOLTOURISM_TOKEN_402"; break;
                case "419": TokenSolTourism = "SOLTOURISM_TOKEN_419"; break;
                case "424": TokenSolTourism = "SOLTOURISM_TOKEN_424"; break;
                case "425": TokenSolTourism = "SOLTOURISM_TOKEN_425"; break;
                case "435": TokenSolTourism = "SOLTOURISM_TOKEN_435"; break;
                case "1": TokenSolTourism = "SOLTOURISM_TOKEN_1"; break;
                case "434": TokenSolTourism = "SOLTOURISM_TOKEN_434"; break;
                case "439": TokenSolTourism = "SOLTOURISM_TOKEN_439"; break;
                case "440": TokenSolTourism = "SOLTOURISM_TOKEN_440"; break;
                case "443": TokenSolTourism = "SOLTOURISM_TOKEN_443"; break;
                case "445": TokenSolTourism = "SOLTOURISM_TOKEN_445"; break;
                case "120": TokenSolTourism = "SOLTOURISM_TOKEN_120"; break;
                case "457": TokenSolTourism = "SOLTOURISM_TOKEN_457"; break;
                default: TokenSolTourism = "SOLTOURISM_TOKEN_DEFAULT"; break;
            }
        }

        internal void EsciPageSecondaria()
        {
            InfoPage.EsciPage(ListaUC);
            Pannello.Visibility = Visibility.Visible;
        }
        internal void AggiornaConfigurazione()
        {
            provider.AggiornaConfigurazione(StrutturaCorrente.Id, Parametri);
        }

        /// <summary>
        /// This overload passes a field length on to the provider, just as some channel types pass
        /// a length to CaricaDatiInvio.
        /// </summary>
        internal void AggiornaConfigurazione(int lunghezzacampo)
        {
            provider.AggiornaConfigurazione(StrutturaCorrente.Id, Parametri, lunghezzacampo);
        }

        /// <summary>
        /// This switch lists fewer channel types than the one in RichiamoTrasmissioneDisponibilità.
        /// SiteMinder and Sysdat take the default CaricaDatiInvio overload here.
        /// </summary>
        private void RichiamoTrasmissione()
        {
            Parametri = provider.CaricaDatiConfigurazione(StrutturaCorrente.Id);
            switch (Parametri.Tipo)
            {
                case "VerticalBooking": Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 15); break;
                case "RateTiger": Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 15);break;
                case "HotelBB": Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 32); break;
                default: Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id); break;
            }
            Parametriinvio.ListinoDisponibilita = Parametriinvio.ListaListini.OrderBy(x => x.IdChannelManager).FirstOrDefault();
            InfoPage.VediPage<UCChannelManagerTrasmissione>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }

        internal void EseguiTrasmissione()
        {
            // The period is rejected when either date is empty or the end is before the start. In
            // scheduler mode, the method returns without a message.
            if (Libreria.FunzioniNumeriche.IsNullOrZero(Parametriinvio.DataInizio) || Libreria.FunzioniNumeriche.IsNullOrZero(Parametriinvio.DataFine) || Parametriinvio.DataFine < Parametriinvio.DataInizio)
            {
                if (!swscheduler)
                    System.Windows.MessageBox.Show("Periodo non valido!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            // The configuration and the SolTourism token are reloaded before sending, so the send
            // uses the saved channel type even if the page was opened earlier.
            Parametri = provider.CaricaDatiConfigurazione(StrutturaCorrente.Id);
            ImpostaToken(Parametri.CodiceHotel);
            bool result = true;
            switch (Parametri.Tipo)
            {
                case "Hermes": result = InvioParametriHermes(); break;
                case "SimpleBooking": result = InvioParametriSimpleBooking(); break;
                case "SolTourism": result = InvioParametriSolTourism(); break;
                case "RateTiger": result = InvioParametriRateTiger(); break;
                case "VerticalBooking": result = InvioParametriVerticalBooking(); break;
                case "ParityRate": result = InvioParametriParityRate(); break;
                // HotelManagement, and any type not listed, sends nothing. Because result stays
                // true, the success message is shown anyway.
                case "HotelManagement": break;
            }
            // These closing message boxes are shown whether or not swscheduler is set.
            if (result)
                System.Windows.MessageBox.Show("Invio effettuato con successo!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            else
                System.Windows.MessageBox.Show("Invio non effettuato per errori!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
        }
    }

}
