// Stand-in for the SF20_NETc library of the Hydra fiscal registers, a device driver that cannot be
// had on this machine. A plain stand-in: no register is attached, so InitCommunication fails and
// every later call fails with the "not connected" reply; the device information stays empty.
// Nothing is sent anywhere. Only the members that 138_RegistratoriCassaRT and 242_ChiusuraRT use
// are here.
namespace SF20_NETc
{
    public class SF20_NETc
    {
        public enum PortTypeEnum
        {
            ETH_TCP,
            ETH_UDP,
            Ethernet,
            UDP
        }

        public PortTypeEnum Dest { get; set; }
        public string TCPAddress { get; set; }
        public int TCPPort { get; set; }

        public string Serial_Number_Info { get; private set; } = string.Empty;
        public string Model_Info { get; private set; } = string.Empty;
        public string FW_Version_Info { get; private set; } = string.Empty;

        public bool Stato_NonOK_Info { get; private set; }
        public bool Fine_Carta_Info { get; private set; }
        public bool Sportello_Aperto_Info { get; private set; }
        public bool Display_Disconnesso_Info { get; private set; }

        public Status _Pstatus { get; } = new Status();

        public bool InitCommunication(out string messaggio)
        {
            messaggio = "Dispositivo non disponibile " + TCPAddress + ":" + TCPPort;
            _Pstatus.reply.Imposta("01", messaggio);
            return false;
        }

        public bool PrintSingleCMD(string comando, out string messaggio)
        {
            messaggio = "Comunicazione non aperta";
            _Pstatus.reply.Imposta("02", messaggio);
            return false;
        }

        public bool CloseCommunication()
        {
            _Pstatus.reply.Imposta("02", "Comunicazione non aperta");
            return false;
        }

        public class Status
        {
            public Reply reply { get; } = new Reply();
        }

        /// <summary>
        /// The last reply of the register: its error, and the data of a command that worked.
        /// </summary>
        public class Reply
        {
            public string ErrorNumber { get; private set; } = string.Empty;
            public string ErrorDescription { get; private set; } = string.Empty;
            public string ErrorPostAction { get; private set; } = string.Empty;
            public string Data { get; private set; } = string.Empty;

            internal void Imposta(string numero, string descrizione)
            {
                ErrorNumber = numero;
                ErrorDescription = descrizione;
                Data = string.Empty;
            }
        }
    }
}
