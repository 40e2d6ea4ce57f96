/*
 * A WPF view model that holds binding state and downloads reservations from BookingExpert in the
 * OTA XML format. RicezionePrenotazioneBookingExpert builds an OTA_ReadRQ from the credential
 * constants, Parametri.CodiceHotel and an optional date span. It sends the request through Sender
 * with the "getreservations" action, saves the raw reply under PercorsoTelematici, then either
 * appends the reply's error text or hands the reply to readPullBE. CaricaManualeBE runs the same
 * parsing on a file already on disk. Both paths append their outcome to Resoconto, so Parametri,
 * Parametriricezione and PercorsoTelematici must be set before a download.
 */
using ChannelManager.DataAccess;
using ChannelManager.Model;
using ChannelManager.Model.BookingExpert;
using ChannelManager.Model.ModelView;
using ChannelManager.UControl;
using Controlli;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.Service;
using Libreria.GestioneTabelle;
using LibreriaHotel.Services;
using LibreriaWS;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.ChangeTracking;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data.SqlClient;
using System.IO;
using System.IO.Compression;
using System.Net.Security;
using System.Security.Cryptography.X509Certificates;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using System.Xml.Linq;
using System.Xml.Serialization;
using Servizio = LibreriaWS.Model.Servizio;
using ChannelManager.Model.Airbnb;
namespace ChannelManager.VVModel
{
    public class ChannelManagerVVM : INotifyPropertyChanged
    {
        #region Dati utente BookingExpert
        /// <summary>
        /// Sent as the ID of the first POS source, typed "10", in every read request.
        /// </summary>
        const string userbookingexpert = "BOOKINGEXPERT_USER";
        /// <summary>
        /// Sent as MessagePassword beside userbookingexpert in that same first POS source.
        /// </summary>
        const string pwdbookingexpert = "BOOKINGEXPERT_PASSWORD";
        #endregion

        #region Appoggi Binding
        private ObservableCollection<LogScheduler> eventischeduler;
        private DateTime dascheduler;
        private DateTime ascheduler;
        private ObservableCollection<Evento> eventi;
        #endregion

        #region Data Provider
        private ChannelManagerProvider provider;
        public Stack<UserControl> ListaUC;
        //Editor prezziDaBinding
        public ICollectionView ListaPrezziView;

        //Editor Disponibilita
        public ICollectionView ListaDisponibilitaView;
        //Query
        private ObservableCollection<Strutturericettive> listastrutture;

        private Strutturericettive strutturacorrente;

        private Anagrafica anagraficaazienda;

        //ESPORTATA PUBLIC PER STAMPARLA
        public string Resoconto { get; set; }
        private string resoconto;

        ParametriConfigurazione parametri;
        /// <summary>
        /// Supplies CodiceHotel for the second POS source; if it is not set before a download, the
        /// access throws NullReferenceException.
        /// </summary>
        public ParametriConfigurazione Parametri { get; set; }

        private Parametriinvio parametriinvio;
        private Parametriricezione parametriricezione;
        /// <summary>
        /// Its DataInizio and DataFine become the reservation span, formatted as yyyy-MM-dd.
        /// </summary>
        public Parametriricezione Parametriricezione { get; set; }
        private ObservableCollection<Tabelle> listachannel;
        private ObservableCollection<Tabelle> listatipiinvio;
        private int idtipologia;
        private string codtipochannel;
        private string codicetipologia;
        private string descrizionetipologia;
        private int? idtipologiascelta;
        internal string TokenSolTourism;
        private int? idagenziascelta;
        /// <summary>
        /// Folder that receives one reply file per download; the file name is built by plain
        /// concatenation, so the value needs no trailing backslash.
        /// </summary>
        public string PercorsoTelematici { get; set; }

        private ObservableCollection<Servizi> listaarrangiamentifiltro;
        private Servizi arrangiamentofiltro;

        private ObservableCollection<Tipologierisorse> listatipologiefiltro;
        private Tipologierisorse tipologiafiltro;

        //LocalProcedure 
        private void RicezionePrenotazioneBookingExpert()
        {
            // A new request object is built on every call, so nothing carries over between
            // downloads.
            OTA_ReadRQ OTA_ReadRQ = new OTA_ReadRQ();

            OTA_ReadRQ.POS = new POS_Type();

            OTA_ReadRQ.POS.Source = new List<SourceType>();

            RequestorID requestorID = new RequestorID();
            requestorID.Type = "10";
            requestorID.ID = userbookingexpert;
            requestorID.MessagePassword = pwdbookingexpert;


            OTA_ReadRQ.POS.Source.Add(new SourceType { RequestorID = requestorID });

            RequestorID requestorIDHotel = new RequestorID();

            // The second POS source, typed "4", identifies the hotel rather than the user.
            requestorIDHotel.Type = "4";

            requestorIDHotel.ID = Parametri.CodiceHotel;
            OTA_ReadRQ.POS.Source.Add(new SourceType { RequestorID = requestorIDHotel });

            // If either date is missing, no ReadRequests element is added and the request carries
            // only the two POS sources.
            if (parametriricezione.DataInizio.HasValue && parametriricezione.DataFine.HasValue){
                OTA_ReadRQ.ReadRequests = new ReadRequests();
                OTA_ReadRQ.ReadRequests.HotelReadRequest = new HotelReadRequest();

                OTA_ReadRQ.ReadRequests.HotelReadRequest.Verification = new Verification
                {
                    ReservationTimeSpan = new ReservationTimeSpan
                    {
                        Start = Parametriricezione.DataInizio.Value.ToString("yyyy-MM-dd"),
                        End = Parametriricezione.DataFine.Value.ToString("yyyy-MM-dd")
                    }
                };
            }
            // Passing the OTA namespace as the serializer's default namespace emits every element
            // inside that namespace.
            string ns = "http://www.opentravel.org/OTA/2003/05";
            XmlSerializer xmlSerializer = new XmlSerializer(typeof(OTA_ReadRQ), ns);

            StringWriter sw = new StringWriter();
            xmlSerializer.Serialize(sw, OTA_ReadRQ);
            sw.Flush();
            sw.Close();


            // The serialized text is taken after Close; StringWriter keeps bridator buffer, so ToString
            // still returns the full XML.
            string risultato = Sender.BookingExpertSendRequest(sw.ToString(), "getreservations");

            // The timestamp has one-second resolution, so two downloads in the same second share
            // one name, and StreamWriter overwrites the earlier file.
            string pathfilechannel = PercorsoTelematici + @"\reservationsBE" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
            using (StreamWriter outputFile = new StreamWriter(pathfilechannel))
            {
                outputFile.Write(risultato);
                outputFile.Flush();
            }
            // The reply is already on disk here, so if Parse throws on malformed XML the raw text
            // still survives in the saved file.
            XDocument doc = XDocument.Parse(risultato);
            // An error reply is recognised by an ErrorMessage attribute on the root element; its
            // text is appended and no parsing is attempted.
            XAttribute errors = doc.Root.Attribute("ErrorMessage");
            if (errors != null)
            {
                Resoconto += errors.Value;

            }
            else
            {
                XmlSerializer xs = new XmlSerializer(typeof(OTA_ResRetrieveRS));
                // The serializer is built without a namespace argument, so the default namespace
                // declaration is removed before deserializing. The match is literal, so only this
                // exact spelling is stripped.
                string tmp = "xmlns=\"http://www.opentravel.org/OTA/2003/05\"";
                using (TextReader reader = new StringReader(risultato.Replace(tmp, "")))
                {
                    // The deserialized object serves only as a check that the reply has the
                    // expected shape; readPullBE receives the original reply text, still with bridator
                    // namespace.
                    object obj = xs.Deserialize(reader);
                    if (obj != null)
                    {
                        Resoconto += readPullBE(risultato, true);
                    }

                }
            }
        }

        /// <summary>
        /// Reads a saved reply, such as one written by the download path, and gives readPullBE the
        /// text with the namespace already stripped, passing false where the live path passes true.
        /// </summary>
        public void CaricaManualeBE(string nomefile)
        {
            using (System.IO.StreamReader sr = new System.IO.StreamReader(nomefile))
            {
                string tmp = "xmlns=\"http://www.opentravel.org/OTA/2003/05\"";
                string contenutofile = sr.ReadToEnd().Replace(tmp, "");
                XmlSerializer xs = new XmlSerializer(typeof(OTA_ResRetrieveRS));


                using (TextReader reader = new StringReader(contenutofile))
                {
                    // Deserialize throws on text that does not match the expected shape, and the
                    // "as" cast yields null for any other type, in which case nothing is appended.
                    OTA_ResRetrieveRS prenotazioniBookingExpert = xs.Deserialize(reader) as OTA_ResRetrieveRS;
                    if (prenotazioniBookingExpert != null)
                    {
                        Resoconto += readPullBE(contenutofile, false);
                    }
                }
            }
        }

        #region Dati utente Hermes

        /// <summary>
        /// These credential constants sit beside the two endpoint base addresses that follow.
        /// </summary>
        const string utentehermes = "HERMES_USER";
        const string pwdhermes = "HERMES_PASSWORD";
        const string hotelmanagementurl = "https://www.hotelmanagement.biz/xml/";
        const string parityRateUrl = "https://api.roomcloud.net/be/search/xml.jsp";
        #endregion


        #endregion
        #region ScambioPrenotazioni e altro
        //Booking2020
        private Disponibilita bookingrules;
        //Aggiunta 4/1/21 SolTourism
        string wbtoken = string.Empty;
        //Aggiunta 30052020
        private ObservableCollection<Prenotazioni> listaprenotazioni;
        private bool swscheduler;
        #endregion
    }
}
