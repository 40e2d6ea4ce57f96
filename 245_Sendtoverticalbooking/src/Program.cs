/*
 * A command-line tool that reads one pipe-separated argument, picks one of three operations and
 * calls a SOAP OTA PMS service, with the username and password sent in a WS-Security header.
 * "getreservation" reads the reservations of a hotel, "sendconf" links a booking id to a PMS id,
 * and "senddisp" sends an inventory count for one room type and date range. Each operation builds
 * its header with getSecurityToken, fills WS-Addressing values, saves the response as a
 * timestamped XML file in the given folder, and then looks for a SuccessType among the response
 * items. Results reach the caller only through console output, and an unknown operation does
 * nothing.
 */
using System;
using System.IO;
using System.ServiceModel;
using System.Text;
using System.Xml;
using System.Xml.Linq;
using System.Xml.Serialization;
using Sendtoverticalbooking.verticalbooking;

namespace Sendtoverticalbooking {
    internal class Program {
        static string percorso;

        /// <summary>
        /// Builds a bare UsernameToken element with Username and Password children, with no
        /// namespace, using LINQ to XML. It then loads it into an XmlDocument because the header's
        /// Any property takes XmlElement values, not XElement. The password goes into the element
        /// exactly as passed.
        /// </summary>
        static XmlElement getSecurityToken(string utente, string password) {
            XElement element = new XElement("UsernameToken",
                            new XElement("Username", utente),
                            new XElement("Password", password)
                            );
            XmlDocument doc = new XmlDocument();
            doc.Load(element.CreateReader());
            return doc.DocumentElement;

        }


        static void Main(string[] args) {

            // Fields by position are the operation, user, password, hotel code and output folder,
            // and operation-specific fields start at index 5. For example,
            // "getreservation|u|p|H1|dir" has exactly the five fields this branch needs, and any
            // missing field throws IndexOutOfRangeException.
            string[] paramsList = args[0].Split('|');
            var operazione = paramsList[0];
            var utente = paramsList[1];
            var password = paramsList[2];
            var codicehotel = paramsList[3];
            var percorsotelematici = paramsList[4];
            percorso = paramsList[4];
            if (operazione == "getreservation") {
                // This branch uses the client types from the ChannelManager.welbeza namespace. The
                // endpoint configuration name "Reservations_Port" must exist in the application
                // configuration for the client to be built.
                ChannelManager.welbeza.Reservations_PortTypeClient client = new ChannelManager.welbeza.Reservations_PortTypeClient("Reservations_Port", "https://pms.verticalbooking.com/brimevio/OTA_PMS.php");
                ChannelManager.welbeza.OTA_ReadRQ request = new ChannelManager.welbeza.OTA_ReadRQ();
                // TimeStamp is local time and Version is fixed at 1 for every request.
                request.TimeStamp = System.DateTime.Now;
                request.Version = new decimal(1);

                request.ReadRequests = new ChannelManager.welbeza.OTA_ReadRQReadRequests();
                ChannelManager.welbeza.OTA_ReadRQReadRequestsHotelReadRequest hotelreadrequest = new ChannelManager.welbeza.OTA_ReadRQReadRequestsHotelReadRequest();
                hotelreadrequest.HotelCode = codicehotel ;
                // Items holds exactly one HotelReadRequest, so the read covers only the hotel code
                // given on the command line.
                request.ReadRequests.Items = new object[1] {
                hotelreadrequest
            };
                ChannelManager.welbeza.SecurityHeaderType sh = new ChannelManager.welbeza.SecurityHeaderType();
                sh.Any = new System.Xml.XmlElement[1] {
                getSecurityToken(utente, password)
            };

                var binding = new WSHttpBinding(SecurityMode.TransportWithMessageCredential);
                binding.Security.Transport.ClientCredentialType = HttpClientCredentialType.Basic;
                binding.Security.Message.ClientCredentialType = MessageCredentialType.UserName;

                ChannelManager.welbeza.AttributedURI from = new ChannelManager.welbeza.AttributedURI();
                // A new GUID is used as the From value on every run, while action and message id
                // are fixed strings.
                from.Value = Guid.NewGuid().ToString();
                ChannelManager.welbeza.AttributedURI action = new ChannelManager.welbeza.AttributedURI();
                action.Value = "http://www.myhotel.com/welbeza/ota";
                ChannelManager.welbeza.EndpointReferenceType replyTo = new ChannelManager.welbeza.EndpointReferenceType();
                replyTo.Address = new ChannelManager.welbeza.AttributedURI();
                replyTo.Address.Value = "http://schemas.xmlsoap.org/welbeza/2004/12/addressing/role/anonymous";
                ChannelManager.welbeza.OTA_ResRetrieveRS result1 = new ChannelManager.welbeza.OTA_ResRetrieveRS();

                ChannelManager.welbeza.AttributedURI messageid = new ChannelManager.welbeza.AttributedURI();
                messageid.Value = "http://www.myhotel.com/welbeza/ota/OTA_ReadRQ";
                try {
                    // from, action, replyTo and messageid are passed by ref and may come back
                    // changed, and the response arrives in result1. Any exception prints an ERR
                    // line and ends the program before a file is written.
                    client.OTA_Read_Request(sh, ref from, ref action, ref replyTo, ref messageid, request, out result1);
                }
                catch (Exception ex) {
                    Console.WriteLine("ERR Errore durante l'invio della richiesta " + ex.Message + Environment.NewLine);
                    return;
                }
                var serializer = new XmlSerializer(typeof(ChannelManager.welbeza.OTA_ResRetrieveRS));
                // The literal "\\\\" adds two backslashes between folder and name. The name is
                // responsevb followed by 14 digits (day, month, year, hour, minute, second) and
                // ".xml".
                string nomefile = percorsotelematici + "\\\\responsevb" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml";
                using (StreamWriter sw = new StreamWriter(nomefile)) {
                    serializer.Serialize(sw, result1);
                    sw.Flush();
                    sw.Close();
                    // The response is already on disk at this point, so it is kept whether or not
                    // the check below succeeds.
                    bool success = false;
                    object[] items = result1.Items;
                    //controllo che ci sia il successtype
                    int num = 0;

                    // Only the first item is tested here: success counts only when SuccessType
                    // comes first in result1.Items. If Items is null, reading bridator Length throws.
                    if (num < items.Length) {
                        object obj = items[num];
                        if (obj is ChannelManager.welbeza.SuccessType) {
                            success = true;
                        }
                    }
                    if (!success) {
                        // The starting text has no line break, so the first error code is appended
                        // directly after it. Each later code and value pair ends with a newline
                        // from AppendLine.
                        StringBuilder strbError = new StringBuilder("Errore durante l'invio della richiesta");
                        object[] items2 = result1.Items;
                        num = 0;
                        // The break ends the loop after items2[0], so only the first item is
                        // examined: its ErrorType entries are listed only when it is an
                        // ErrorsType.
                        while (num < items2.Length) {
                            object obj2 = items2[num];
                            if (obj2 is ChannelManager.welbeza.ErrorsType) {
                                ChannelManager.welbeza.ErrorsType errors = obj2 as ChannelManager.welbeza.ErrorsType;
                                foreach (ChannelManager.welbeza.ErrorType e in errors.Error) {
                                    strbError.AppendLine(e.Code + " " + e.Value);
                                }
                            }
                            break;
                        }
                        Console.WriteLine("ERR " + strbError.ToString() + Environment.NewLine);
                    }
                    else {
                        // On success the only output is the saved file path, which the caller
                        // reads as the result.
                        Console.WriteLine(nomefile);
                    }
                }

            }
            else if (operazione == "sendconf") {
                // A booking id cannot carry '|' through the pipe-separated argument, so callers
                // pass '!' in bridator place and it is turned back into '|' here.
                string strIdPren = paramsList[5].Replace('!', '|');
                // A value of "-1" in field 6 means no PMS id and leaves idpms null. Any other
                // value must parse as an int, or int.Parse throws.
                int? idpms = null;
                if (paramsList[6] != "-1")
                    idpms = int.Parse(paramsList[6]);
                // "OK" is printed only on true. A failed call prints the exception message
                // instead, and a response without SuccessType prints nothing.
                if (sendConfirmationVerticalBooking(codicehotel, utente, password, percorsotelematici, strIdPren, idpms)) {
                    Console.WriteLine("OK");
                }
            }
            else if (operazione == "senddisp") {
                // Fields 5 to 8 are the start, end, room type code with '@' standing for spaces,
                // and the count. All are passed on as unchecked strings. The return value is
                // ignored because the method writes its own output.
                var start = paramsList[5];
                var end = paramsList[6];
                var tipologia = paramsList[7];
                var pubblicate = paramsList[8];
                TrasmettiDisponibilitaVerticalBooking(codicehotel, utente, password, percorsotelematici, start, end, tipologia, pubblicate);
            }

        }


        /// <summary>
        /// Sends an OTA_HotelResNotifRQ with a single reservation that pairs the confirmation
        /// number in idpreno with the PMS number in idpms, both tagged with type "14". Returns true
        /// only when a SuccessType appears among the response items. Null Items gives false, and an
        /// exception prints its message and gives false.
        /// </summary>
        private static bool sendConfirmationVerticalBooking(string codicehotel, string utente , string password, string percorsotelematici, string idpreno, int? idpms) {
            OTA_PMS_PortTypeClient client = new OTA_PMS_PortTypeClient("OTA_PMS_Port", "https://pms.verticalbooking.com/brimevio/OTA_PMS.php?wsdl");
            OTA_ReadRQ request = new OTA_ReadRQ();
            request.TimeStamp = System.DateTime.Now;
            request.Version = new decimal(1);

            request.ReadRequests = new OTA_ReadRQReadRequests();
            OTA_ReadRQReadRequestsHotelReadRequest hotelreadrequest = new OTA_ReadRQReadRequestsHotelReadRequest();
            hotelreadrequest.HotelCode = codicehotel;
            request.ReadRequests.Items = new object[1] {
                hotelreadrequest
            };
            SecurityHeaderType sh = new SecurityHeaderType();
            sh.Any = new System.Xml.XmlElement[1] {
                getSecurityToken(utente, password)
            };

            var binding = new WSHttpBinding(SecurityMode.TransportWithMessageCredential);
            binding.Security.Transport.ClientCredentialType = HttpClientCredentialType.Basic;
            binding.Security.Message.ClientCredentialType = MessageCredentialType.UserName;

            AttributedURI from = new AttributedURI();
            from.Value = Guid.NewGuid().ToString();
            AttributedURI action = new AttributedURI();
            action.Value = "http://www.myhotel.com/ws/ota";
            EndpointReferenceType replyTo = new EndpointReferenceType();
            replyTo.Address = new AttributedURI();
            replyTo.Address.Value = "http://schemas.xmlsoap.org/ws/2004/12/addressing/role/anonymous";

            AttributedURI messageid = new AttributedURI();
            messageid.Value = "http://www.myhotel.com/ws/ota/OTA_ReadRQ";

            // The UniqueID carries the booking id with context CrsConfirmNumber. The ResGlobalInfo
            // block below carries the PMS id with source PMS and context PmsConfirmNumber.
            OTA_HotelResNotifRQ resNotifRQ = new OTA_HotelResNotifRQ();
            resNotifRQ.HotelReservations = new HotelReservationsType();
            resNotifRQ.HotelReservations.HotelReservation = new HotelReservationType[1];
            resNotifRQ.HotelReservations.HotelReservation[0] = new HotelReservationType();
            resNotifRQ.HotelReservations.HotelReservation[0].UniqueID = new UniqueID_Type[1];
            resNotifRQ.HotelReservations.HotelReservation[0].UniqueID[0] = new UniqueID_Type();
            resNotifRQ.HotelReservations.HotelReservation[0].UniqueID[0].Type = "14";
            resNotifRQ.HotelReservations.HotelReservation[0].UniqueID[0].ID_Context = "CrsConfirmNumber";
            resNotifRQ.HotelReservations.HotelReservation[0].UniqueID[0].ID = idpreno;

            resNotifRQ.HotelReservations.HotelReservation[0].ResGlobalInfo = new ResGlobalInfoType();
            resNotifRQ.HotelReservations.HotelReservation[0].ResGlobalInfo.HotelReservationIDs = new HotelReservationIDsTypeHotelReservationID[1];
            resNotifRQ.HotelReservations.HotelReservation[0].ResGlobalInfo.HotelReservationIDs[0] = new HotelReservationIDsTypeHotelReservationID();
            resNotifRQ.HotelReservations.HotelReservation[0].ResGlobalInfo.HotelReservationIDs[0].ResID_Type = "14";
            // When idpms is null, Nullable ToString returns an empty string, so ResID_Value is
            // sent empty.
            resNotifRQ.HotelReservations.HotelReservation[0].ResGlobalInfo.HotelReservationIDs[0].ResID_Value = idpms.ToString();
            resNotifRQ.HotelReservations.HotelReservation[0].ResGlobalInfo.HotelReservationIDs[0].ResID_Source = "PMS";
            resNotifRQ.HotelReservations.HotelReservation[0].ResGlobalInfo.HotelReservationIDs[0].ResID_SourceContext = "PmsConfirmNumber";
            OTA_HotelResNotifRS result1 = new OTA_HotelResNotifRS();
            try {

                client.OTA_HotelResNotif_Request(sh, ref from, ref action, ref replyTo, ref messageid, resNotifRQ, out result1);
            }
            catch (Exception ex) {
                Console.WriteLine(ex.Message);
                return false;
            }

            // The serializer uses the runtime type of result1, and the response is saved as
            // responseconf plus the same 14-digit timestamp.
            var serializer2 = new XmlSerializer(result1.GetType());
            // This writer is never flushed or disposed, so the file may stay empty or incomplete,
            // and bridator handle stays open until the process ends.
            serializer2.Serialize(new StreamWriter(percorsotelematici + "\\\\responseconf"+ DateTime.Now.ToString("ddMMyyyyHHmmss") + ".xml", false), result1);
            bool success = false;

            // Unlike the getreservation branch, every item is scanned, so a SuccessType in any
            // position counts.
            if ( result1.Items != null) {
                foreach( var v in result1.Items) {
                    if (v is SuccessType) {
                        success = true;
                        break;
                    }
                }
            }

            return success;
        }

        /// <summary>
        /// Sends one inventory count with CountType "1" for one room type over the range from start
        /// to end. It saves the response, then prints the file path and returns true only when a
        /// SuccessType is among the response items. An exception prints "ERR : " plus its message
        /// and returns false, and a response without SuccessType prints nothing.
        /// </summary>
        private static bool TrasmettiDisponibilitaVerticalBooking(string codicehotel, string utente, string password, string percorsotelematici, string start, string end, string tipologia, string pubblicate) {
            OTA_PMS_PortTypeClient client = new OTA_PMS_PortTypeClient("OTA_PMS_Port", "https://pms.verticalbooking.com/brimevio/OTA_PMS.php");
            bool retVal = true;
            int index = 0;
            //creo la richiesta
            OTA_HotelInvCountNotifRQ invNotifRQ = new OTA_HotelInvCountNotifRQ();
            invNotifRQ.Version = new decimal(1);
            invNotifRQ.POS = null;
            invNotifRQ.UniqueID = null;
            invNotifRQ.Inventories = new InvCountType();
            invNotifRQ.Inventories.HotelCode = codicehotel;
            // index stays 0, so only the first of the 99 slots is filled and the other 98 remain
            // null.
            invNotifRQ.Inventories.Inventory = new BaseInvCountType[99];
            StatusApplicationControlType control = new StatusApplicationControlType();
            control.Start = start;
            control.End = end;
            //devo sotituire gli @ con spazio
            control.InvTypeCode = tipologia.Replace('@',' ');
         
               
            
            invNotifRQ.Inventories.Inventory[index] = new BaseInvCountType();
            invNotifRQ.Inventories.Inventory[index].StatusApplicationControl = control;
            invNotifRQ.Inventories.Inventory[index].InvCounts = new BaseInvCountTypeInvCount[1];
            invNotifRQ.Inventories.Inventory[index].InvCounts[0] = new BaseInvCountTypeInvCount();
            //disponibilità live
            invNotifRQ.Inventories.Inventory[index].InvCounts[0].CountType = "1";
            // Count is the raw string from field 8, sent without any numeric check.
            invNotifRQ.Inventories.Inventory[index].InvCounts[0].Count = pubblicate;

            //creo l'header obbligatorio
            SecurityHeaderType sh = new SecurityHeaderType();
            sh.Any = new System.Xml.XmlElement[1] {
                getSecurityToken(utente, password)
            };
           
            AttributedURI from = new AttributedURI();
            from.Value = Guid.NewGuid().ToString();
            AttributedURI action = new AttributedURI();
            action.Value = "http://www.myhotel.com/ws/ota";
            EndpointReferenceType replyTo = new EndpointReferenceType();
            replyTo.Address = new AttributedURI();
            replyTo.Address.Value = "http://schemas.xmlsoap.org/ws/2004/12/addressing/role/anonymous";

            AttributedURI messageid = new AttributedURI();


            messageid.Value = "http://www.myhotel.com/ws/ota/OTA_ReadRQ";
            OTA_HotelInvCountNotifRS result1 = new OTA_HotelInvCountNotifRS();
            try {

                client.OTA_HotelInvCountNotif_Request(sh, ref from, ref action, ref replyTo, ref messageid, invNotifRQ, out result1);
            }
            catch (Exception ex) {
                Console.WriteLine("ERR : " + ex.Message + Environment.NewLine);
                return false;
            }
            //controllo se ci sono errori
            var serializer2 = new XmlSerializer(result1.GetType());
            // The file name follows the same pattern as in the other operations, with the prefix
            // responseavail.
            var nomefile = percorsotelematici + "\\\\responseavail" + DateTime.Now.ToString("ddMMyyyyHHmmss")+".xml";
            // The writer is not flushed or disposed, so the saved file may be incomplete when bridator
            // path is printed.
            serializer2.Serialize(new StreamWriter(nomefile, false), result1);
            // retVal was initialised to true but is reset here, so only a SuccessType in the
            // response makes the method return true and print the path.
            retVal = false;
            foreach (var irs in result1.Items) {
                if (irs is SuccessType) {
                    retVal = true;
                    Console.WriteLine(nomefile);
                    break;
                }
            }
            return retVal;
            

            
            

        }
    }
}
