/*
 * Handles part of the hotel channel-manager synchronization: pulling bookings from SiteMinder,
 * closing sales for a day, and mapping SolTourism room types onto local ones. For each booking
 * that has a channel-manager id, it collects the affected room types and date span into a list of
 * DisponSM. It does this by loading the booking, turning each local type id into a channel code
 * from the parameter table, and merging ranges per code. The SiteMinder pull logs both the request
 * and the response as XML files under PercorsoTelematici before readPullSM processes the response.
 * The SolTourism mapping shows one dialog per remote type, fills the local type's channel-manager
 * slots, and only saves the configuration at the end.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.Serialization.Json;
using System.IO;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Xml;
using System.Xml.Serialization;
using Libreria.Model;
using Libreria.DataContext;
using System.Windows;
using System.Data;
using System.Windows.Documents;
using System.Windows.Controls;
using Libreria;
using static System.Resources.ResXFileRef;
using static System.Windows.Forms.VisualStyles.VisualStyleElement;
using System.Data.SqlClient;
using System.ServiceModel;
using System.Net.Http;
using System.Windows.Automation;
using static ChannelManager.Model.Risposta;
using static System.Net.Mime.MediaTypeNames;
using static System.Windows.Forms.LinkLabel;
using System.Text.Json.Serialization;
using LibreriaWS.WSSiteMinder.PmsXchangeService;
using LibreriaWS.WSWuBook;
using LibreriaWS.WSVerticalBooking.WSRepricer;
using LibreriaWS.WSVerticalBooking.WSBooking;
using LibreriaWS.WSDispo;
using static ChannelManager.Controllers.ConfigurazioneController;
using Microsoft.Extensions.Configuration;
using Xceed.Wpf.AvalonDock.Controls;
using LibreriaWS.wsbooking;
using static System.Windows.Forms.DataFormats;
using LibreriaWS.wssoltourism;
using Window = System.Windows.Window;
using LibreriaWS;
using ChannelManager.View;
using Microsoft.EntityFrameworkCore.SqlServer.NodaTime.Internal;
using Microsoft.EntityFrameworkCore;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM: System.ComponentModel.INotifyPropertyChanged
    {
        #region SiteMinder
        /// <summary>
        /// Gathers every room type touched by the booking whose IdChannelManager equals resID_Value
        /// and widens that type's entry in disponSM so the booking's dates are covered.
        /// </summary>
        private void setdatidispon(List<DisponSM> disponSM, string resID_Value)
        {
			using var DNROCu = new Libreria.DataContext.LibreriaDBContext();
            // Only the first matching booking is read. Type ids come from two routes: the types
            // booked directly on each detail, and the types of the physical rooms assigned to it,
            // found by joining each room to its type.
            var nrp = DNROCu.prenotazioni.Where(prenotazioni => prenotazioni.IdChannelManager == resID_Value).Select(prenotazioni => new
            {
	            prenotazioni.DataInizio,
	            prenotazioni.DataFine,
	            dettagli = prenotazioni.prenotazionidettaglio.Select(prenotazionidettaglio =>

		            new
		            {
			            tipologie = prenotazionidettaglio.prenotazionitipologie.Join(DNROCu.tipologierisorse, prenotazionitipologie => prenotazionitipologie.IdTipologieRisorse,
				            tipologierisorse => tipologierisorse.Id, (prenotazionitipologie, tipologierisorse) => tipologierisorse.Id),
			            tipologiecamere = prenotazionidettaglio.prenotazionirisorse
				            .Join(DNROCu.risorse, prenotazionirisorse => prenotazionirisorse.IdRisorsa, risorse => risorse.Id, (prenotazionirisorse, risorse) => new
				            {
					            prenotazionirisorse, risorse
				            }).Join(DNROCu.tipologierisorse, h => h.risorse.IdTipologieRisorse,
					            tipologierisorse => tipologierisorse.Id, (h, tipologierisorse) => tipologierisorse.Id)
		            })
            }).FirstOrDefault();

            // If no booking has this id, disponSM is left unchanged.
            if (nrp != null)
            {
	            foreach (var dettagli in nrp.dettagli)
	            {
		            foreach (var tipologie in dettagli.tipologie)
		            {
			            var RoomTypeCode = getcodiceCMTipologia(tipologie);
			            setdatidispon(disponSM, resID_Value, RoomTypeCode, nrp.DataInizio, nrp.DataFine);
		            }


		            // A type reached by both routes is merged twice, which changes nothing because
		            // the merge only extends the range.
		            foreach (var tipologie in dettagli.tipologiecamere)
		            {
			            var RoomTypeCode = getcodiceCMTipologia(tipologie);
			            setdatidispon(disponSM, resID_Value, RoomTypeCode, nrp.DataInizio, nrp.DataFine);
		            }
	            }
            }
         }


        /// <summary>
        /// Looks up the channel-manager code for a local room type id in parameter table TCM.
        /// Returns null if no row matches.
        /// </summary>
        private string getcodiceCMTipologia(int id)
        {
            using (LibreriaDBContext libreriadbcontext = new LibreriaDBContext())
            {
	            // The id is padded to five digits, for example 42 becomes "00042". The first TCM
	            // row whose Codice contains that text is used.
	            string valore = id.ToString("00000");
	            var cc = libreriadbcontext.tabellaparametri.Where(tabellaparametri => tabellaparametri.TipoTabella == "TCM" && tabellaparametri.Codice.Contains(valore))
		            .Select(tabellaparametri => tabellaparametri.Codice).FirstOrDefault();
				// Codice is expected to be at least 15 characters long; its first 15 characters,
				// trimmed, are the channel code.
				if (cc != null)
					return cc.Substring(0, 15).Trim();

				return null;
            }
        }



        /// <summary>
        /// Merges one booking span into disponSM, keyed on channel id plus room type code. A null
        /// code forms its own key. Example: an entry spanning the 10th to the 12th, merged with the
        /// 8th to the 11th, becomes the 8th to the 12th.
        /// </summary>
        private void setdatidispon(List<DisponSM> disponSM, string resid, string roomTypeCode, DateTime from, DateTime to)
        {
            // At most one entry per key exists, because new entries are added only when this
            // lookup finds none.
            var r = disponSM.FirstOrDefault(x => x.IdChannel == resid && x.InvTypeCode == roomTypeCode);
            if(r==null)
            {
                r = new DisponSM() { InvTypeCode = roomTypeCode, IdChannel = resid,From=from, To=to };
                disponSM.Add(r);
            }
            else
            {
                // The range only grows, so merging the same span again has no effect.
                if (r.From > from)
                    r.From = from;
                if (r.To < to)
                    r.To = to;
            }
        }

        /// <summary>
        /// Sends an OTA_ReadRQ for the configured hotel to SiteMinder. The response's bookings are
        /// handed to readPullSM, and its summary is appended to Resoconto.
        /// </summary>
        public void RicezionePrenotazioniSiteMinder()
        {
            ReadRQRequest request = new ReadRQRequest();
            request.Security = new SecurityHeaderType();
            // Credentials travel as a WS-Security token that is built from the stored user and
            // password.
            request.Security.Any = new System.Xml.XmlElement[] { LibreriaWS.Sender.GetSiteMinderSecurityToken(this.parametri.Utente, this.parametri.Password) };
            request.OTA_ReadRQ = new OTA_ReadRQ();
            request.OTA_ReadRQ.EchoToken = System.Guid.NewGuid().ToString();
            request.OTA_ReadRQ.TimeStamp = DateTime.Now;
            request.OTA_ReadRQ.TimeStampSpecified = true;
            request.OTA_ReadRQ.Version = 1.0M;
            request.OTA_ReadRQ.POS = new SourceType[1];
            request.OTA_ReadRQ.POS[0] = new SourceType();
            request.OTA_ReadRQ.POS[0].RequestorID = new SourceTypeRequestorID { Type = "22", ID = "REQUESTOR_ID" };
            request.OTA_ReadRQ.ReadRequests = new OTA_ReadRQReadRequests();
            request.OTA_ReadRQ.ReadRequests.Items = new OTA_ReadRQReadRequestsHotelReadRequest[1];
            OTA_ReadRQReadRequestsHotelReadRequest hotelReadRequest = new OTA_ReadRQReadRequestsHotelReadRequest();
            hotelReadRequest.HotelCode = this.parametri.CodiceHotel;
            hotelReadRequest.SelectionCriteria = new OTA_ReadRQReadRequestsHotelReadRequestSelectionCriteria();
            hotelReadRequest.SelectionCriteria.SelectionTypeSpecified = true;
            // SelectionType Start asks for the reservations to read, selected for this hotel code.
            hotelReadRequest.SelectionCriteria.SelectionType = OTA_ReadRQReadRequestsHotelReadRequestSelectionCriteriaSelectionType.Start;
            ((OTA_ReadRQReadRequestsHotelReadRequest[])request.OTA_ReadRQ.ReadRequests.Items)[0] = hotelReadRequest;

            using (StreamWriter writertest = new StreamWriter(PercorsoTelematici + "\\\\requestSM" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml"))
            {
                // The security header is taken off while the request is written to the log file,
                // so the credentials are not saved to disk. It is put back before sending.
                var security = request.Security;
                request.Security = null;
				XmlSerializer serializertest = new XmlSerializer(request.GetType());
                serializertest.Serialize(writertest, request);
                request.Security = security;
                writertest.Flush();
                writertest.Close();
            }

            // The response is serialized to a second file whose name is also timestamped to the
            // second.
            ReadRQResponse response = LibreriaWS.Sender.SiteMinderReadRQ(request);

            using (StreamWriter writertest = new StreamWriter(PercorsoTelematici + "\\\\response" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml"))
            {
	            XmlSerializer serializertest = new XmlSerializer(response.GetType());
                serializertest.Serialize(writertest, response);
                writertest.Flush();
                writertest.Close();
            }

            // A fresh list is passed for each pull, so availability ranges from earlier pulls are
            // not carried over.
            List<DisponSM> disponSM = new List<DisponSM>();
            Resoconto += readPullSM(response, true, disponSM);
        }
        #endregion
        #region MessaggiOTA
        #region MessaggioDispo


		/// <summary>
		/// Closes sales for a single day: publishes zero rooms for every filtered room type on that
		/// date. The list replaces any previous Parametriinvio.ListaDisponibilita and is then sent
		/// through InviaDisponibilita.
		/// </summary>
		internal void StopSell(DateTime data)
		{
			Parametriinvio.ListaDisponibilita = new ObservableCollection<ChannelManager.Model.Disponibilita>();
			// Types with Id 0 are skipped.
			foreach (var tipologia in ListaTipologieFiltro.Where(x => x.Id != 0))
			{
				ChannelManager.Model.Disponibilita disp = new ChannelManager.Model.Disponibilita();
				disp.Data = data;
				disp.DataFine = data;
				disp.Pubblicate = 0;
				disp.IdTipologieRisorse = tipologia.Id;
				Parametriinvio.ListaDisponibilita.Add(disp);
			}
			InviaDisponibilita();
		}




		/// <summary>
		/// Fetches the hotel's room types from SolTourism and lets the user link each one to a
		/// local type through a dialog. CodiceHotel must be numeric, otherwise Convert.ToInt32
		/// throws.
		/// </summary>
		private void RichiediTipologieSolTourism()
        {
            var request = LibreriaWS.EndPoints.CreaIstanzaWSSoltourism();
            var result = request.Tipologia(Convert.ToInt32(Parametri.CodiceHotel), TokenSolTourism);
            foreach (var row in result.Tipologie)
            {
                // The dialog reads these properties from this view model to show the current
                // remote type.
                IdTipologia = Convert.ToInt32(row["IDTipologia"]);
                CodiceTipologia = row["CodTipologia"].ToString();
				DescrizioneTipologia = row["DesTipologia"].ToString();
                // Cleared before each dialog, so a confirmed dialog with no selection matches no
                // local type.
                IdTipologiaScelta = null;
                WPFChannelManagerTipologie myw = new WPFChannelManagerTipologie(this);
				var f =myw.ShowDialog();
				// ShowDialog returns a nullable bool. True applies the choice, false stops the
				// whole loop without calling AggiornaConfigurazione, and null moves on to the next
				// row.
				if (f == true)
                {
                    var t = Parametri.ListaTipologie.FirstOrDefault(x => x.Id == IdTipologiaScelta);
                    if (t != null)
                    {
                        // The main slot is filled when it is empty or already holds this id.
                        // Otherwise the id goes to the first empty slot among 1 to 4, unless it is
                        // already stored there. If all four slots are taken, the id is not stored.
                        if (FunzioniNumeriche.IsNullOrZero(t.IdChannelManager) || t.IdChannelManager == IdTipologia)
                            t.IdChannelManager = IdTipologia; //Idtipologia 'camera' dell'albergo
                                                              //Voglio valorizzare anche gli altri se vuoti
                        else if (t.IdChannelManager1 != IdTipologia
                            && t.IdChannelManager2 != IdTipologia
                            && t.IdChannelManager3 != IdTipologia
                            && t.IdChannelManager4 != IdTipologia)
                        {
                            if (FunzioniNumeriche.IsNullOrZero(t.IdChannelManager1))
                                t.IdChannelManager1 = IdTipologia;
                            else if (FunzioniNumeriche.IsNullOrZero(t.IdChannelManager2))
                                t.IdChannelManager2 = IdTipologia;
                            else if (FunzioniNumeriche.IsNullOrZero(t.IdChannelManager3))
                                t.IdChannelManager3 = IdTipologia;
                            else if (FunzioniNumeriche.IsNullOrZero(t.IdChannelManager4))
                                t.IdChannelManager4 = IdTipologia;
                        }
                    }
                }
                else
                    if (f == false)
					return;


			}
			// Mappings are saved only after every row has been handled.
			AggiornaConfigurazione();
		}
        #endregion
        #endregion


    }
}
