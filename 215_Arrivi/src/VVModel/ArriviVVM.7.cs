/*
 * Downloads pending online check-in reservations for one owner, keeps a copy of the raw JSON reply
 * on the shared folder, and rebuilds each reservation and its guests as typed objects. Each
 * rebuilt reservation is handed to the provider to save, and only after a successful save is a
 * delete request for that reservation sent back through the same sender and credentials. A 204
 * reply ends the run silently, while any status other than 200 or 204 has its message shown to the
 * user.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Interop;
using LibreriaGestioneAnagrafica.Attributes;
using LibreriaGestioneAnagrafica.Models;
using LibreriaGestioneAnagrafica;
using LibreriaModelStampe;
using AForge.Video;
using AForge.Video.DirectShow;
using Arrivi.Varie;
using GestioneAnag.UserControls;
using ModelloControlliGenerici.ExportDati;
using Libreria;
using IOManagement.IOModel;
using IOManagement;
using ComuneItaliaLibreria;
using System.Windows.Threading;
using System.IO;
using Arrivi.VVModel.IdentificativoSpecialeSupport;
using LibreriaConfigurations;
using LibreriaWS;
using Newtonsoft.Json;
using LibreriaWS.Models.FacileCheckin;

namespace Arrivi.VVModel
{
    public partial class ArriviVVM : INotifyPropertyChanged
    {
        #region("Chiamate WS-API")
        /// <summary>
        /// Scarica le prenotazioni dal servizio di check-in online
        /// salva la risposta json nella cartella dei telematici
        /// aggiorna i dati di ogni prenotazione con i suoi ospiti
        /// e chiede al servizio di cancellare le prenotazioni salvate
        /// </summary>
        private async void getreservationsfacilecheckin()
        {
            //Prepara request
            requestgetcheckin request = new requestgetcheckin();
            // The owner id comes from the document-scanning interface when one is set, otherwise
            // from the hotel's general data.
            request.data.owner_id = InterfacciamentoScansioneDoc!=null?InterfacciamentoScansioneDoc.owneridFacileCheckin.Value: DatiGeneraliHotel.owneridFacileCheckin.Value;
            string requestjson = JsonConvert.SerializeObject(request);
            //Invia la request
            string jsonresponse = await Sender.ZenrelorFacileCheckinSendRequest(requestjson, DatiGeneraliHotel.userFacileCheckin, DatiGeneraliHotel.pwdFacileCheckin);
            // Builds a UNC path on the shared server; for server SRV and share Dati it becomes
            // \\SRV\Dati\Telematici\facilecheckin.
            string percorsotelematici = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\facilecheckin";
            if (!Directory.Exists(percorsotelematici))
                Directory.CreateDirectory(percorsotelematici);
            // A null reply writes no file and, through the check below, skips all processing.
            if (jsonresponse != null)
            {
                // The name carries a timestamp down to the second (day, month, year, hour, minute,
                // second), so each download gets its own file unless two arrive within the same
                // second, in which case the StreamWriter constructor overwrites the earlier one.
                using (StreamWriter writer = new StreamWriter(percorsotelematici + "\\resp" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".json"))
                {
                    writer.Write(jsonresponse);
                    writer.Flush();
                    writer.Close();
                }
            }
            // The reply is read as a dynamic object, so the member names used below are resolved
            // only at run time against the JSON keys.
            dynamic response = jsonresponse != null ? JsonConvert.DeserializeObject(jsonresponse) : null;
            if (response != null)
            {
                // Starts as true so that a reply with no reservations leaves it unchanged.
                bool salvato = true;
                // Only a 200 reply is processed item by item; the 204 case is excluded from the
                // error message below.
                if (response.statusCode == 200)
                {
                    // Each reservation in the reply's data array is copied field by field into a
                    // Datum before saving.
                    foreach(var item in response.data)
                    {
                        Datum data = new Datum();
                        data.id=item.id;
                        data.accommodationId = item.accommodationId;
                        data.accommodationType = item.accommodationType;
                        data.email = item.email;
                        data.tourtaxChannelManaged = item.tourtaxChannelManaged;
                        data.subscriber_id = item.subscriber_id;
                        data.ExpectedPax = item.ExpectedPax;
                        data.from = item.from;
                        data.notaCK = item.notaCK;
                        data.targa = item.targa;
                        // Guests are rebuilt one by one into a fresh list, so a reservation with
                        // an empty guests array is saved with no guests.
                        data.guests = new List<Guest>();
                        foreach (var respguest in item.guests)
                        {
                            Guest guest = new Guest();
                            guest.birth = respguest.birth;
                            guest.idNumber = respguest.idNumber;
                            guest.surname=respguest.surname;
                            guest.checkin_id=respguest.checkin_id;
                            guest.country_id = respguest.country_id;
                            guest.citizenship_id = respguest.citizenship_id;
                            guest.days = respguest.days;
                            guest.extraFoldersIstat = respguest.extraFoldersIstat;
                            guest.gender = respguest.gender;
                            guest.guestType_id = respguest.guestType_id;
                            guest.paid = respguest.paid;
                            guest.id = respguest.id;
                            guest.idType_id = respguest.idType_id;
                            guest.issuerId = respguest.issuerId;
                            guest.issuerType = respguest.issuerType;
                            guest.municipality_id = respguest.municipality_id;
                            guest.name=respguest.name;
                            guest.originId = respguest.originId;
                            guest.originType = respguest.originType;
                            guest.tourtaxExemption = respguest.tourtaxExemption;
                            data.guests.Add(guest);
                        }
                        data.istatSending_id =item.istatSendingId;
                        data.owner_id = item.owner_id;
                        // reservationData is not read from the reply; it is always a new, empty
                        // object.
                        data.reservationData = new ReservationData();
                        data.sendingData = item.sendingData;
                        data.status = item.status;
                        data.to = item.to;
                        data.token = item.token;
                        data.tourtaxChannelManaged = item.tourtaxChannelManaged;
                        data.tourtaxSending_id = item.toutaxSending_id;
                        try
                        {
                            // The provider's boolean result decides whether the remote copy is
                            // deleted.
                            salvato = provider.AggiornaDatiFacileCheckin(data);
                        }
                        catch(Exception ex)
                        {
                            // Any exception while saving shows the innermost available message and
                            // stops the loop, so later reservations in the same reply are neither
                            // saved nor deleted.
                            salvato = false;
                            MessageBox.Show(ex.InnerException != null ? ex.InnerException.Message : ex.Message);
                            break;
                        }
                        // When the provider returns false the loop moves on to the next
                        // reservation without sending a delete.
                        if (salvato)
                        {
                            requestdelete requestdelete = new requestdelete();
                            datadelete requestdeletedata = new datadelete();
                            // The delete is identified by the reservation's id and its owner id,
                            // both taken from the reply item.
                            requestdeletedata.facileId = item.id;
                            requestdeletedata.owner_id = item.owner_id;
                            requestdelete.data = requestdeletedata;
                            string json=JsonConvert.SerializeObject(requestdelete);
                            // The delete request is started without being awaited and bridator reply is
                            // never read, so the loop goes on without knowing whether the service
                            // removed the reservation.
                            Task<string> jsonrsesponse= Sender.ZenrelorFacileCheckinSendRequest(json,DatiGeneraliHotel.userFacileCheckin,DatiGeneraliHotel.pwdFacileCheckin);
                        }
                    }
                }
                else if (response.statusCode != 204)
                {
                    // For any other status the reply's message field is shown as is.
                    string message = response.message;
                    MessageBox.Show(message);
                }

            }
        }

        #endregion
    }
}
