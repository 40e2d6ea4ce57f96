/*
 * Processes a SiteMinder reservation-retrieval response and turns each reservation it contains
 * into local bookings. For each reservation, readPullSM works out the stay dates whose
 * availability is affected and records them in the disponSM list through setdatidispon. It then
 * saves, modifies or cancels the booking through provider, passing swnuoveoperazioni by ref. When
 * asked, it sends a notification report back carrying the local booking ID, and it logs that
 * request and its response as XML files under PercorsoTelematici. Outside the debugger it resends
 * availability by setting Parametriinvio and TipologiaFiltro, then calling CaricaDateDisponibilita
 * and InviaDisponibilita; getdatepreno supplies the stored dates of modified bookings.
 */
using Libreria.VVModel;
using ChannelManager.Model;
using System.ComponentModel;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.ServiceModel;
using System.Xml;
using System.IO;
using ChannelManager.DataAccess;
using System.Xml.Serialization;
using ChannelManager.VVModel;
using Libreria.Model;
using Libreria.DataContext;
using System.Collections.Generic;
using System.Windows;
using System.Diagnostics;
using LibreriaWS.WSSiteMinder.PmsXchangeService;
using System.Windows.Controls;
using LibreriaWS;
using Libreria;
using System.Windows.Forms;
using Controlli;
using System.Security.Cryptography;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Returns the text summary built from the provider calls. If the response is not a success
        /// followed by a reservations list, nothing is processed and the empty string is returned.
        /// disponSM is filled in place and then read back for the availability resend.
        /// </summary>
        private string readPullSM(ReadRQResponse response, bool swinviaconf, List<DisponSM> disponSM)
        {
            string resoconto = string.Empty;
            // Items[0] is read before the length check, so an empty Items array throws here rather
            // than skipping.
            if (response.OTA_ResRetrieveRS.Items[0] is SuccessType && response.OTA_ResRetrieveRS.Items.Length > 1 && response.OTA_ResRetrieveRS.Items[1] is OTA_ResRetrieveRSReservationsList ls)
            {
                foreach (var i in ls.Items)
                {
                    if (i is HotelReservationType hrt)
                    {
                        int? idpren = null;
                        //aggiorno range camere in caso di prenotazione
                        if (hrt.RoomStays != null)
                        {
                            // The refresh range starts from the first room stay only; other stays
                            // add room types but do not widen the dates.
                            DateTime min = DateTime.Parse(((RoomStayType)hrt.RoomStays.First()).TimeSpan.Start);
                            DateTime max = DateTime.Parse(((RoomStayType)hrt.RoomStays.First()).TimeSpan.End);
                            // For a modification the range is widened to cover the dates already
                            // stored, so both old and new nights are refreshed. Example: a new
                            // stay of 10–12 with a stored stay of 8–11 gives a range of 8–12.
                            if (hrt.ResStatus == "Modify")
                            {
                                DateTime? inizio;
                                DateTime? fine;
                                // Both outputs stay null when no stored booking has this
                                // channel-manager ID, and then the range is left as it is.
                                getdatepreno(hrt.UniqueID[0].ID, out inizio, out fine);
                                if (inizio != null && inizio < min)
                                    min = inizio.Value;
                                if (fine != null && fine > max)
                                    max = fine.Value;
                                setdatidispon(disponSM, hrt.UniqueID[0].ID);
                            }
                            foreach (RoomStayType c in hrt.RoomStays)
                            {
                                foreach (var r in ((RoomStayType)c).RoomTypes)
                                {
                                    // Called once per room type of every stay, always with the
                                    // same min/max range computed above.
                                    setdatidispon(disponSM, hrt.UniqueID[0].ID, r.RoomTypeCode, min, max);
                                }
                            }
                        }


                        // Each status goes to a different provider call, and any other status
                        // skips the booking step. idpren is only filled by these calls.
                        if (hrt.ResStatus == "Book")
                            resoconto = provider.SalvaPrenotazioneSiteMinder(hrt, strutturacorrente.Id, out idpren, ref swnuoveoperazioni);
                        else if (hrt.ResStatus == "Modify")
                        {
                            if (provider.ModificaPrenotazioneSiteMinder(hrt, strutturacorrente.Id, out idpren, ref swnuoveoperazioni))
                                resoconto += "Modificata prenotazione VOUCHER " + hrt.ResGlobalInfo.HotelReservationIDs[0].ResID_Value;
                        }
                        else if (hrt.ResStatus == "Cancel")
                            resoconto += provider.CancellaPrenotazioneSiteMinder(hrt, out idpren, ref swnuoveoperazioni);

                        if (swinviaconf)
                        {
                            // A fixed fallback is used when the provider gave no local ID, so the
                            // ResID_Value below can still be built from idpren.Value.
                            if (idpren == null)
                                idpren = 9999;
                            // Invio notifica di acquisizione
                            NotifReportRQRequest request = new NotifReportRQRequest();
                            request.Security = new LibreriaWS.WSSiteMinder.PmsXchangeService.SecurityHeaderType();
                            // The security token is built from the stored user and password and
                            // attached as the SOAP security header.
                            request.Security.Any = new XmlElement[] { Sender.GetSiteMinderSecurityToken(parametri.Utente, parametri.Password) };
                            request.OTA_NotifReportRQ = new OTA_NotifReportRQ();
                            // Items has two slots, but only the first is set here to mark the
                            // report as a success.
                            request.OTA_NotifReportRQ.Items = new object[2];
                            request.OTA_NotifReportRQ.Items[0] = new SuccessType();

                            request.OTA_NotifReportRQ.NotifDetails = new OTA_NotifReportRQNotifDetails();
                            request.OTA_NotifReportRQ.NotifDetails.HotelNotifReport = new OTA_NotifReportRQNotifDetailsHotelNotifReport();
                            request.OTA_NotifReportRQ.EchoToken = Guid.NewGuid().ToString();
                            request.OTA_NotifReportRQ.TimeStamp = System.DateTime.Now;
                            request.OTA_NotifReportRQ.TimeStampSpecified = true;
                            request.OTA_NotifReportRQ.Version = (decimal)1.0;

                            OTA_NotifReportRQNotifDetailsHotelNotifReportHotelReservations reservations = new OTA_NotifReportRQNotifDetailsHotelNotifReportHotelReservations();
                            reservations.HotelReservation = new OTA_NotifReportRQNotifDetailsHotelNotifReportHotelReservationsHotelReservation[1];
                            reservations.HotelReservation[0] = new OTA_NotifReportRQNotifDetailsHotelNotifReportHotelReservationsHotelReservation();
                            // A new booking is acknowledged with bridator creation time; Modify and
                            // Cancel use the last modification time.
                            if (hrt.ResStatus == "Book") {
                                reservations.HotelReservation[0].CreateDateTime = hrt.CreateDateTime;
                                reservations.HotelReservation[0].CreateDateTimeSpecified = true;
                            }
                            else {
                                reservations.HotelReservation[0].LastModifyDateTime = hrt.LastModifyDateTime;
                                reservations.HotelReservation[0].LastModifyDateTimeSpecified = true;
                            }
                            reservations.HotelReservation[0].ResStatus = hrt.ResStatus;
                            reservations.HotelReservation[0].UniqueID = new LibreriaWS.WSSiteMinder.PmsXchangeService.UniqueID_Type[1];
                            reservations.HotelReservation[0].UniqueID[0] = new LibreriaWS.WSSiteMinder.PmsXchangeService.UniqueID_Type();
                            // Only a UniqueID of type "16" is copied, and if several match the
                            // last one wins. If none matches, the entry stays empty.
                            foreach (UniqueID_Type uid in hrt.UniqueID)
                            {
                                if (uid.Type == "16")
                                {
                                    reservations.HotelReservation[0].UniqueID[0].Type = uid.Type;
                                    reservations.HotelReservation[0].UniqueID[0].ID = uid.ID;
                                }
                            }
                            reservations.HotelReservation[0].ResGlobalInfo = new ResGlobalInfoType();
                            reservations.HotelReservation[0].ResGlobalInfo.HotelReservationIDs = new HotelReservationIDsTypeHotelReservationID[1];
                            reservations.HotelReservation[0].ResGlobalInfo.HotelReservationIDs[0] = new HotelReservationIDsTypeHotelReservationID();

                            // The local booking ID is sent as the reservation ID value with type
                            // "22".
                            reservations.HotelReservation[0].ResGlobalInfo.HotelReservationIDs[0].ResID_Type = "22";
                            reservations.HotelReservation[0].ResGlobalInfo.HotelReservationIDs[0].ResID_Value = idpren.Value.ToString();
                            request.OTA_NotifReportRQ.NotifDetails.HotelNotifReport.Item = reservations;

                            // The filename carries a timestamp down to the second, which
                            // distinguishes request and response logs from different runs.
                            using (StreamWriter swrs = new StreamWriter(PercorsoTelematici + @"\\requestnotifSM" + System.DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml"))
                            {
                                var sicurezza = request.Security;
                                // The security header is removed during serialization so
                                // credentials are not written to the log file. It is put back
                                // before the request is sent.
                                request.Security = null;
                                XmlSerializer xsser = new XmlSerializer(request.GetType());
                                xsser.Serialize(swrs, request);
                                request.Security = sicurezza;
                                swrs.Flush();
                                swrs.Close();
                            }

                            var resannullate = Sender.SiteMinderOTA_NotifReportRQ(request);

                            using (StreamWriter swrs = new StreamWriter(PercorsoTelematici + @"\\respnotifSM" + System.DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml"))
                            {
                                XmlSerializer xsser = new XmlSerializer(resannullate.GetType());
                                xsser.Serialize(swrs, resannullate);
                                swrs.Flush();
                                swrs.Close();
                            }

                            // Only ErrorsType items are reported, and only the text of their first
                            // error. Any other items are ignored.
                            if (resannullate.OTA_NotifReportRS.Items != null)
                            {
                                foreach (var respnotifiche in resannullate.OTA_NotifReportRS.Items)
                                {
                                    if (respnotifiche is ErrorsType)
                                    {
                                        ErrorsType etype = respnotifiche as ErrorsType;
                                        Resoconto += "Errore notifica acquisizione prenotazione " + hrt.UniqueID[0].ID + " " + ((FreeTextType)etype.Error[0]).Value;
                                    }
                                }
                            }
                        }

                        // The availability resend is skipped under a debugger and for one licence
                        // value. It runs inside the reservation loop, so every reservation resends
                        // all of the disponSM entries gathered so far.
                        if(!Debugger.IsAttached && InfoGlobali.LicenzaUso != "727")
                        {
                            Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 15);
                            // The room-type list is loaded once and copied, so each pass below
                            // starts from a fresh collection built from that original list.
                            ObservableCollection<Tipologierisorse> tipologie = new ObservableCollection<Tipologierisorse>(Parametriinvio.ListaTipologie);
                            foreach (var dsm in disponSM)
                            {
                                Parametriinvio.ListaTipologie = new ObservableCollection<Tipologierisorse>(tipologie);
                                // From and To are read with .Value, so an entry without dates
                                // throws here.
                                Parametriinvio.DataInizio = dsm.From.Value;
                                // The end date is pulled back one day. Example: a range ending on
                                // the 12th is sent with DataFine on the 11th.
                                Parametriinvio.DataFine = dsm.To.Value.AddDays(-1);
                                // When parameters exist for the room-type code, the filter uses
                                // their Id; otherwise it falls back to the raw code.
                                tipologierisorse ptpar = provider.LeggiTipologiaParametri(dsm.InvTypeCode, 15);
                                if (ptpar != null)
                                    TipologiaFiltro = new Tipologierisorse() { Id = ptpar.Id };
                                else
                                    TipologiaFiltro = new Tipologierisorse() { Codice = dsm.InvTypeCode };
                                // The dates are loaded with the filter just set, and only then is
                                // availability sent, so the order of these two calls matters.
                                CaricaDateDisponibilita();
                                InviaDisponibilita();
                            }
                        }
                    }
                }
            }

            return resoconto;
        }

        /// <summary>
        /// Looks up the first local booking whose channel-manager ID matches and returns its start
        /// and end dates. Both outputs are null when there is no match.
        /// </summary>
        private void getdatepreno(string iD, out DateTime? checkin, out DateTime? checkout)
        {
            checkin = null;
            checkout = null;
            // A short-lived context is opened for this single query and disposed when the lookup
            // ends.
            using (var dbContext = new LibreriaDBContext())
            {
                var p = dbContext.prenotazioni.FirstOrDefault(x => x.IdChannelManager == iD);
                if (p != null)
                {
                    checkin = p.DataInizio;
                    checkout = p.DataFine;
                }
            }
        }
    }
}
