/*
 * Computes a machine-bound activation code for the licence number held in InfoGlobali and exposes
 * it in Esatto, with all the work done in the constructor. The constructor first gets a hardware
 * serial from MacAdressZENRELOR. That serial can come from a fixed table keyed by licence, the
 * customer record, an XML file in the shared folder, the local network adapters, or the server's
 * ARP entry. The constructor then loads the customer and its active modules through
 * LibreriaSystemContext. Outside debug mode, CalcolaAttivazione mixes the serial, company name,
 * licence digits, module ids and seat count into a hexadecimal string; in debug mode the stored
 * activation value is used instead. Every numeric step goes through convhex2dec and convdec2hex,
 * which use double arithmetic.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Management;
using System.Net;
using System.Net.NetworkInformation;
using System.Text;
using System.Xml.Linq;
using System.Xml.Serialization;
using Microsoft.EntityFrameworkCore;
using LibreriaWeb;
using Libreria.DataContext;

namespace Libreria
{
    public class HardDriveInfo
    {
        public string ModelNo
        {
            get;
            set;
        }

        /// <summary>
        /// Read only by convertiseriale, as the hexadecimal serial it scrambles.
        /// </summary>
        public string SerialNo
        {
            get;
            set;
        }

        public string ProviderName
        {
            get;
            set;
        }

        /// <summary>
        /// Set by the constructor from MacAdressZENRELOR. It is usually twelve upper-case hex
        /// digits from a MAC address, but it can also be a stored or preset string. When it is
        /// empty, no activation code is computed.
        /// </summary>
        public string SerialZENRELOR
        {
            get;
            set;
        }

        /// <summary>
        /// Holds the constructor's result: the computed code outside debug mode, the customer's
        /// stored Attivazione in debug mode, or empty when no serial was found. It can also be
        /// null, because CalcolaAttivazione returns null for licence 0 and convdec2hex returns null
        /// for a zero total.
        /// </summary>
        public string Esatto
        {
            get;
            set;
        }

        /// <summary>
        /// Filled by the constructor from the cliente row and the moduliattivi rows. When no row
        /// matches the licence, its fields keep the defaults of a new Cliente.
        /// </summary>
        public Cliente ClienteCorrente = new Cliente();

        /// <summary>
        /// Creating an instance queries the database and may ping the server and start arp. Any
        /// exception inside the try is shown in a message box and then rethrown with throw;, which
        /// keeps the original stack trace.
        /// </summary>
        public HardDriveInfo()
        {
            {
                int LicenzaUso;
                // This conversion runs before the try, so a non-numeric licence string throws
                // FormatException straight to the caller, with no message box. A null string
                // converts to 0.
                LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
                String nomeserverweb;
                nomeserverweb = InfoGlobali.NomeServer;



                try
                {



                    //UTILIZZO MAC ADDRESS SCHEDA LAN
                    SerialZENRELOR = MacAdressZENRELOR(nomeserverweb);
                    // An empty serial means the machine could not be identified. Esatto is cleared
                    // and the method returns before the database is touched.
                    if (String.IsNullOrEmpty(SerialZENRELOR))
                    {
                        Esatto = String.Empty;
                        return;
                    }



                    using (LibreriaSystemContext cc = new LibreriaSystemContext())
                    {
                        // The licence number is the lookup key. When no customer matches,
                        // ClienteCorrente keeps bridator default values, but the active modules are
                        // still read below.
                        var iCliende = cc.cliente.FirstOrDefault(x => x.LicenzaUso == LicenzaUso);

                        if (iCliende != null)
                        {
                            ClienteCorrente.IdCliente = iCliende.Id;
                            ClienteCorrente.RagionprineVane = iCliende.RagionprineVane;
                            ClienteCorrente.LicenzaUso = iCliende.LicenzaUso;
                            ClienteCorrente.NrPostazioni = iCliende.NrPostazioni;
                            ClienteCorrente.Attivazione = iCliende.Attivazione;
                            // As a side effect, the company name is also stored in
                            // InfoGlobali.NomeCliente.
                            InfoGlobali.NomeCliente = iCliende.RagionprineVane;

                        }


                        // The list is rebuilt on every construction. Include("moduli") loads the
                        // related module row with each moduliattivi row, so
                        // item.moduli.Descrizione can be read in the loop.
                        ClienteCorrente.ListaModuli = new List<LibreriaWeb.Moduli>();
                        
                        
                        
                        foreach (var item in cc.moduliattivi.Include("moduli").Where(x => x.LicenzaUso == LicenzaUso))
                        {
                            // Module ids 1 and 100 never enter ListaModuli, so they add nothing to
                            // the module sum in CalcolaAttivazione.
                            if (item.IdModulo != 1 && item.IdModulo != 100)
                            {
                                LibreriaWeb.Moduli mod = new LibreriaWeb.Moduli();
                                mod.Id = item.IdModulo;
                                mod.Descrizione = item.moduli.Descrizione;
                                mod.DataScadenza = item.DataScadenza;

                                ClienteCorrente.ListaModuli.Add(mod);
                            }
                        }
                    }

                    if (InfoGlobali.ModalitaDebug == false)
                    {
                        Attivazione attiva;
                        // The order of the ids does not affect the code: CalcolaAttivazione only
                        // adds up id times NrPostazioni.
                        List<int> ListaId = new List<int>();

                        foreach (var modulo in ClienteCorrente.ListaModuli)
                        {
                            ListaId.Add((int)modulo.Id);
                        }
                        attiva = new Attivazione
                        {
                            LicenzaUso = ClienteCorrente.LicenzaUso.ToString(),
                            RagionprineVane = ClienteCorrente.RagionprineVane,
                            NrPostazioni = (int)ClienteCorrente.NrPostazioni,
                            Seriale = SerialZENRELOR,
                            ListaModuli = ListaId
                        };

                        // The code is recomputed from current data on each run. Changing the
                        // serial, company name, module list or seat count therefore changes
                        // Esatto.
                        Esatto = CalcolaAttivazione(attiva);
                    }
                    else
                        Esatto = ClienteCorrente.Attivazione;

                }
                catch (Exception Erroraccesso)
                {
                    System.Windows.MessageBox.Show(Erroraccesso.Message);
                    throw;
                }



            }
        }


        /// <summary>
        /// Scrambles SerialNo. A twelve-character value is returned unchanged. Otherwise the first
        /// four characters move to the end, the result is read as hex, multiplied by 87 and written
        /// back as hex. Example: "00010002" rotates to "00020001", which is 131073; times 87 gives
        /// 11403351, written as "AE0057" with no leading zeros.
        /// </summary>
        private string convertiseriale()
        {
            string serialehex = SerialNo;
            if (serialehex.Length == 12) // il controllo è stato implementato già sulle picochiavi 2004
                return serialehex;

            if (serialehex.Length > 4)
                serialehex = serialehex.Substring(4) + serialehex.Substring(0, 4);    //occorre mettere prima gli ultimi 4 e poi i priimi 4

            double num = convhex2dec(serialehex) * 87;
            serialehex = convdec2hex(num);
            return serialehex;
        }
        /// <summary>
        /// Undoes convertiseriale: divides by 87, pads to eight digits and moves the first four
        /// characters to the end. Example: "AE0057" is 11403351, divided by 87 gives 131073,
        /// written "20001", padded to "00020001", rotated to "00010002". Twelve-character input,
        /// such as a MAC address, passes through unchanged.
        /// </summary>
        private string invertiseriale(string serialdnr)
        {
            if (serialdnr.Length == 12)
                return serialdnr;


            string serialehex;
            double num = convhex2dec(serialdnr) / 87;
            serialehex = convdec2hex(num);

            // The padding is needed because convdec2hex drops leading zeros, and
            // CalcolaAttivazione reads characters 0 to 7 of this result.
            if (serialehex.Length < 8)
                serialehex = serialehex.PadLeft(8, '0');
            if (serialehex.Length > 4)
                serialehex = serialehex.Substring(4) + serialehex.Substring(0, 4);    //occorre mettere prima gli ultimi 4 e poi i priimi 4

            return serialehex;
        }
        /// <summary>
        /// Parses hex from left to right: each step multiplies the total by 16 and adds the digit's
        /// index in the table. For "1A": 1, then 1*16+10 = 26. Lower case works through ToUpper. A
        /// character outside 0-9 and A-F has index -1, so it adds -1. An empty string gives 0. A
        /// double holds integers exactly up to 2^53, which covers every 13-digit hex value.
        /// </summary>
        private double convhex2dec(string numhex)
        {
            numhex = numhex.ToUpper();
            double result = 0;
            for (int i = 0; i < numhex.Length; i++)
            {
                result *= 16;
                result += Convert.ToDouble("0123456789ABCDEF".IndexOf(numhex.Substring(i, 1)));
            }
            return result;
        }
        /// <summary>
        /// Builds the digits least significant first: it takes numdec % 16, prepends the matching
        /// character, then removes that digit and divides by 16. For 26: remainder 10 gives "A",
        /// then (26-10)/16 = 1 gives "1", so the result is "1A". Zero returns null rather than "0",
        /// and leading zeros are never produced.
        /// </summary>
        private string convdec2hex(double numdec)
        {
            string risultato = null;
            while (numdec != 0)
            {
                int num = Convert.ToInt32(numdec % 16);
                risultato = "0123456789ABCDEF".Substring(num, 1) + risultato;
                numdec = (numdec - num) / 16;
            }
            return risultato;
        }
        //LOGICA ATTIVAZIONE NUOVA ATTIVAZIONE
        public string CalcolaAttivazione(Attivazione classeattivazione)
        {
            int LicenzaUso = Convert.ToInt32(classeattivazione.LicenzaUso);		// codice attività 
            int moduli = 0;
            double md = 0;
            // A licence of 0 gives null. The constructor stores that null in Esatto.
            if (LicenzaUso == 0)
                return null;    // attivazione non eseguita

            // Only the first eight characters of the result are read below. A twelve-character MAC
            // passes through unchanged, so its last four hex digits never affect the code.
            string serialehex = invertiseriale(classeattivazione.Seriale);

            for (int i = 0; i < classeattivazione.ListaModuli.Count; i++)
            {
                // Each module id is multiplied by the seat count and the products are summed. For
                // ids 2 and 5 with 3 seats: 2*3 + 5*3 = 21. That total is added to every character
                // code below.
                moduli += classeattivazione.ListaModuli[i] * classeattivazione.NrPostazioni;
            }

            // hex1 weights characters at even positions and hex2 those at odd positions.
            double hex1 = convhex2dec(serialehex.Substring(0, 4));       //Leggiamo il primo pezzo del seriale
            double hex2 = convhex2dec(serialehex.Substring(4, 4));       //Trasformiamo il secondo pezzo del seriale in decimali
            // Positions count every character of the name, so a space or digit adds nothing but
            // still shifts the even/odd alternation. Each letter adds its UTF-16 code.
            for (int i = 0; i < classeattivazione.RagionprineVane.Length; i++)
            {
                char c = classeattivazione.RagionprineVane.ToUpper()[i];
                if (Char.IsLetter(c))
                {
                    if (i % 2 == 0) //Se la posizione della lettera è pari moltiplichiamo x devcim1
                        md += ((c + moduli) * hex1);
                    else
                        md += ((c + moduli) * hex2);   //Se la posizione della lettera è dispari moltiplichiamo x devcim2
                }
            }
            // The licence digits are weighted the same way, with their own positions starting
            // again at 0. For a negative licence, the minus sign is skipped but still takes a
            // position.
            for (int i = 0; i < LicenzaUso.ToString().Length; i++)
            {
                char c = LicenzaUso.ToString().ToUpper()[i];
                if (Char.IsLetterOrDigit(c))
                {
                    if (i % 2 == 0) //Se la posizione della lettera è pari moltiplichiamo x devcim1
                        md += ((c + moduli) * hex1);
                    else
                        md += ((c + moduli) * hex2);   //Se la posizione della lettera è dispari moltiplichiamo x devcim2
                }
            }

            // Example: serial "000100020000" gives hex1 = 1 and hex2 = 2. With no modules, name
            // "AB" and licence 7: 'A' (65) adds 65*1, 'B' (66) adds 66*2, and digit '7' (55) adds
            // 55*1, for a total of 252. With one seat, md stays 252 and the result is "FC".
            md = md * classeattivazione.NrPostazioni;   //Moltiplichiamo il valore per il n di postazioni
            return convdec2hex(md);

        }

        /// <summary>
        /// Returns the serial that identifies the licensed machine, or empty when none can be
        /// found. The sources are tried in this order: the fixed table, a cloud serial in the
        /// database, the local adapters when the server is this host, then a ping followed by the
        /// ARP table.
        /// </summary>
        private string MacAdressZENRELOR(string nomeserver)
        {
            Process pp = null;
            string macAddress = string.Empty;
            Boolean swCloud;
            string serialecliente;

            // Outside debug mode, a fixed table keyed by the licence string supplies the serial
            // directly. A hit returns at once and skips the database, the XML file and the
            // network. Several licences share the same preset value. Licence 9999 matches only
            // together with a specific server address or server name.
            if (InfoGlobali.ModalitaDebug == false)
            {
                if (InfoGlobali.LicenzaUso == "884") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "451") { macAddress = "SEDEPRIMARIA"; }
                else if (InfoGlobali.LicenzaUso == "744") { macAddress = "SEDEPRIMARIA"; }
                else if (InfoGlobali.LicenzaUso == "28") { macAddress = "SEDEPRIMARIA"; }
                else if (InfoGlobali.LicenzaUso == "723") { macAddress = "D4AE52D13791"; }
                else if (InfoGlobali.LicenzaUso == "851") { macAddress = "90E6BA7CBD80"; }
                else if (InfoGlobali.LicenzaUso == "838") { macAddress = "1CC1DE4FDB8D"; }
                else if (InfoGlobali.LicenzaUso == "787") { macAddress = "F832E4A16AC2"; }
                else if (InfoGlobali.LicenzaUso == "121") { macAddress = "F4CE46E7963C"; }
                else if (InfoGlobali.LicenzaUso == "741") { macAddress = "54E6FCACB97F"; }
                else if (InfoGlobali.LicenzaUso == "67") { macAddress = "08606E6FB8C1"; }
                else if (InfoGlobali.LicenzaUso == "755") { macAddress = "005056B171CA"; }
                else if (InfoGlobali.LicenzaUso == "15") { macAddress = "SEDESECONDAR"; }
                else if (InfoGlobali.LicenzaUso == "21") { macAddress = "901B0E0AFCB4"; }
                else if (InfoGlobali.LicenzaUso == "425") { macAddress = "901B0E40CBAC"; }
                else if (InfoGlobali.LicenzaUso == "163") { macAddress = "ECB1D7F4B82C"; }
                else if (InfoGlobali.LicenzaUso == "616") { macAddress = "ECB1D7F4B82C"; }
                else if (InfoGlobali.LicenzaUso == "868") { macAddress = "00155D017701"; }
                else if (InfoGlobali.LicenzaUso == "677") { macAddress = "00155D017701"; }
                else if (InfoGlobali.LicenzaUso == "767") { macAddress = "00155D017701"; }
                else if (InfoGlobali.LicenzaUso == "9999"
                 && (InfoGlobali.IndirizzoIpServer == "203.0.113.10" || InfoGlobali.NomeServer.ToLower() == "server-cloud.example"))
                { macAddress = "001C422FAECE"; }
                else if (InfoGlobali.LicenzaUso == "172") { macAddress = "002673C67217"; }
                else if (InfoGlobali.LicenzaUso == "236") { macAddress = "002673C67217"; }
                else if (InfoGlobali.LicenzaUso == "156") { macAddress = "00215AFD3B1D"; }
                else if (InfoGlobali.LicenzaUso == "301") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "1042") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "130") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "332") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "987" || InfoGlobali.LicenzaUso == "902") { macAddress = "00215AFD3B1D"; }
                else if (InfoGlobali.LicenzaUso == "933") { macAddress = "00155D018400"; }
                else if (InfoGlobali.LicenzaUso == "202") { macAddress = "0105D5081ABC"; }
                else if (InfoGlobali.LicenzaUso == "1069") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "311") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "794" || InfoGlobali.LicenzaUso == "958") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "139" || InfoGlobali.LicenzaUso == "94") { macAddress = "B4A9FCC64220"; }
                else if (InfoGlobali.LicenzaUso == "770") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "984") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "357") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "597") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "437") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "363") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "862") { macAddress = "52540036BFC5"; }
                else if (InfoGlobali.LicenzaUso == "369") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "253") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "796") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "781") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "463") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "29999") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "985") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "641") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "892") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "895") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "709") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "412") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "1074") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "1072") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "949") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "73") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "402") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "608") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "426") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "1082") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "999") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "1016") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "1094") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "1047") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "877") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "1023") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "1091") { macAddress = "012345678901"; }
                else if (InfoGlobali.LicenzaUso == "945") { macAddress = "012345678901"; }

                if (!String.IsNullOrEmpty(macAddress))
                    return macAddress;
            }


            // With no server name there is nothing to probe, so an empty string is returned and
            // the constructor stops.
            if (String.IsNullOrEmpty(nomeserver))
                macAddress = String.Empty;
            else
            {
                pp = null;
                macAddress = String.Empty;
                swCloud = false;

                serialecliente = LeggiSerialeCliente(out swCloud);

                // For a cloud customer with a stored serial, that value is returned exactly as
                // stored. It skips the hyphen removal and upper-casing at the end of the method.
                if (swCloud && string.IsNullOrEmpty(serialecliente) == false)
                {
                    macAddress = serialecliente;
                }
                else
                {
                    string SerialeClienteOld;
                    SerialeClienteOld = String.Empty;

                    // When no serial is stored in the database, the MacAddress element of
                    // server.zenrelor in the shared folder is used instead, if that file and element
                    // exist.
                    if (String.IsNullOrEmpty(serialecliente))
                    {
                        string filexml;
                        // XElement.Load runs outside the try below. A malformed file therefore
                        // throws into the constructor's catch instead of producing an empty result
                        // here.
                        filexml = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\server.zenrelor";
                        if (System.IO.File.Exists(filexml))
                        {
                            XElement xmlfilele = XElement.Load(filexml);
                            if (xmlfilele.Elements().FirstOrDefault(x => x.Name == "MacAddress") != null)
                                serialecliente = xmlfilele.Element("MacAddress").Value;
                        }
                    }

                    try
                    {
                        // The host-name comparison is case-insensitive. When it matches, the
                        // server is this machine, and bridator own adapters are read instead of ARP.
                        if (nomeserver.ToUpper() == System.Net.Dns.GetHostName().ToUpper())     //Se il nome del server risulta essere "Local Host" 
                        {
                            if (String.IsNullOrEmpty(serialecliente))
                            {
                                // Sorting by name makes the choice repeatable. The first Ethernet
                                // adapter whose name lacks "bluetooth" wins.
                                // PhysicalAddress.ToString gives twelve upper-case hex digits with
                                // no separators. If no adapter qualifies, control falls through to
                                // the ping and ARP lookup below.
                                foreach (NetworkInterface adapter in NetworkInterface.GetAllNetworkInterfaces().OrderBy(x => x.Name))
                                {
                                    if (adapter.NetworkInterfaceType.ToString().ToLower() == "ethernet"
                                        && adapter.Name.ToLower().Contains("bluetooth") == false)
                                    {
                                        macAddress = adapter.GetPhysicalAddress().ToString(); //nome fisco della scheda visualizza il potocollo utilizzato
                                        return macAddress;
                                    }
                                }
                            }
                            else
                            {
                                // With a stored serial, every Ethernet adapter is checked,
                                // Bluetooth ones included. The comparison is exact and
                                // case-sensitive. A match is returned; otherwise empty is returned
                                // without trying ARP.
                                foreach (NetworkInterface adapter in NetworkInterface.GetAllNetworkInterfaces().OrderBy(x => x.Name))
                                {
                                    if (adapter.NetworkInterfaceType.ToString().ToLower() == "ethernet")
                                    {
                                        SerialeClienteOld = adapter.GetPhysicalAddress().ToString(); //nome fisco della scheda visualizza il potocollo utilizzato

                                        if (String.IsNullOrEmpty(SerialeClienteOld) == false)
                                            SerialeClienteOld = SerialeClienteOld.Replace("-", "");

                                        if (SerialeClienteOld == serialecliente)
                                            return SerialeClienteOld;
                                    }
                                }
                                return String.Empty;

                            }
                        }

                        String ipaddress = string.Empty;


                        // InfoGlobali.IndirizzoIpServer is used when set; otherwise the first IPv4
                        // address DNS returns for the server name. If DNS has no IPv4 entry,
                        // FirstOrDefault yields null, ToString throws, and the catch returns
                        // empty.
                        if (String.IsNullOrEmpty(InfoGlobali.IndirizzoIpServer))
                        {
                            IPHostEntry remoteserver = System.Net.Dns.GetHostEntry(nomeserver);
                            ipaddress = remoteserver.AddressList.Where(x => x.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork).FirstOrDefault().ToString();
                        }
                        else
                            ipaddress = InfoGlobali.IndirizzoIpServer;

                        Ping pingSender = new Ping();
                        PingOptions options = new PingOptions();

                        // Use the default Ttl value which is 128, 
                        // but change the fragmentation behavior.
                        options.DontFragment = true;

                        // Create a buffer of 32 bytes of data to be transmitted. 
                        string data = "aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa";
                        byte[] buffer = Encoding.ASCII.GetBytes(data);
                        int timeout = 2000;
                        PingReply reply = pingSender.Send(ipaddress, timeout, buffer, options);

                        // A timed-out ping still goes on to the ARP step; any other failure status
                        // returns empty. Ping.Send itself throws on errors such as an invalid
                        // address, and those go to the catch.
                        if (reply.Status != IPStatus.Success && reply.Status != IPStatus.TimedOut)
                        {
                            return String.Empty;
                        }

                        string strResult = string.Empty;

                        // arp -a followed by the IP prints the ARP table entry for that address.
                        // The whole output is read before the process is closed.
                        ProcessStartInfo pi = new ProcessStartInfo("arp");
                        pi.ArgumentList.Add("-a");
                        pi.ArgumentList.Add(ipaddress);
                        pi.CreateNoWindow = true;
                        pi.UseShellExecute = false;
                        pi.RedirectStandardOutput = true;
                        pp = Process.Start(pi);


                        strResult = pp.StandardOutput.ReadToEnd();

                        if (String.IsNullOrEmpty(serialecliente) == false)
                        {
                            // With a stored serial, the ARP output is searched with hyphens
                            // removed and case ignored. The serial is accepted only when IndexOf
                            // finds it past the first character; otherwise macAddress stays empty.
                            if (strResult.Replace("-", "").ToLower().IndexOf(serialecliente.ToLower()) > 0)
                                macAddress = serialecliente;
                        }
                        else
                        {
                            if (String.IsNullOrEmpty(macAddress))
                            {
                                foreach (string line in strResult.Split(new char[] { '\n', '\r' }))
                                {
                                    if (!String.IsNullOrEmpty(line))
                                    {
                                        string[] pieces = line.Split(new char[] { ' ', '\t', }).Where(piece => !String.IsNullOrEmpty(piece)).ToArray();
                                        // Without a stored serial, the first line with exactly
                                        // three fields is taken as the ARP entry, and bridator middle
                                        // field is the physical address.
                                        if (pieces.Length == 3)
                                        {
                                            macAddress = pieces[1];
                                            break;
                                        }
                                    }
                                }
                            }
                        }
                        pp.Close();
                    }
                    catch (Exception ex)
                    {
                        // Any failure in the lookup shows the exception text and returns empty, so
                        // the constructor clears Esatto.
                        System.Windows.MessageBox.Show("IPInfo: Error Retrieving 'arp -a' Results" + ex.ToString());
                        return String.Empty;
                    }
                    finally
                    {
                        // Closing in finally also releases the process handle when an exception
                        // was thrown after Process.Start.
                        if (pp != null)
                            pp.Close(); //Close the handle to the process, if there was one?

                    }

                    // Normalises an ARP address such as "aa-bb-cc-dd-ee-ff" to "AABBCCDDEEFF", the
                    // same form that PhysicalAddress.ToString gives for local adapters.
                    if (!String.IsNullOrEmpty(macAddress))
                        macAddress = macAddress.Replace("-", "");

                    macAddress = macAddress.ToUpper();
                }
            }

            return macAddress;
        }

        /// <summary>
        /// Reads the customer row for the current licence in its own context. It returns
        /// SerialeAttivazione as stored, and sets swCloud only when the nullable flag holds true.
        /// With no matching row, it returns an empty string and false.
        /// </summary>
        private string LeggiSerialeCliente(out bool swCloud)
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            string SerialeAttivazione;
            

            SerialeAttivazione=string.Empty;
            swCloud = false;
           

            using (LibreriaSystemContext cc = new LibreriaSystemContext())
            {
                var iCliende = cc.cliente.FirstOrDefault(x => x.LicenzaUso == LicenzaUso);

                if (iCliende != null)
                {
                    SerialeAttivazione = iCliende.SerialeAttivazione;
                    if (iCliende.swCloud.HasValue && iCliende.swCloud.Value == true)
                        swCloud = true;
                }
               
            }

            
            return SerialeAttivazione;
        }


        

    }
}
