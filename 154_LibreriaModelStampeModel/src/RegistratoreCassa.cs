/*
 * Carries everything needed for one receipt as plain data with no logic. RegistratoreCassa holds
 * the connection settings, either serial-port values or an IP address and port, document switches
 * and totals, company and customer data, and receipt numbering. Its two lists hold the sold rows,
 * as RegistratoreCassaDettaglio, and the payments, as RegistratoreCassaIncasso. None of the three
 * classes computes or checks anything, so totals, rows and payments are stored exactly as the
 * caller supplies them.
 */
using System;
using System.Collections.ObjectModel;
using System.IO.Ports;

namespace LibreriaModelStampe.Model
{
    public class RegistratoreCassa
    {
        public TipoRegistratoreCassa TipoRegistratore { get; set; }
        public string TipoMovimento { get; set; }
        public bool swNRS { get; set; }
        public bool swPdf { get; set; }
        public bool swCopiaCortesia { get; set; }
        public string PortaCom { get; set; }
        public int Baud { get; set; }
        /// <summary>
        /// Parity, StopBits and Handshake use the System.IO.Ports enums that SerialPort also uses.
        /// Left unset they hold their zero members, Parity.None, StopBits.None and Handshake.None,
        /// and SerialPort does not accept StopBits.None, so StopBits needs a value before it is
        /// used there.
        /// </summary>
        public Parity Parity { get; set; }
        public int DataBits { get; set; }
        public StopBits StopBits { get; set; }
        public Handshake Handshake { get; set; }
        public string ModelloRT { get; set; }
        public string IndirizzoIP { get; set; }
        /// <summary>
        /// The IP port is an int here, while RT keeps its port as a string.
        /// </summary>
        public int PortaIndirizzoIP { get; set; }
        public string NomeStampante { get; set; }
        public bool? swRidotto { get; set; }
        public bool? RTswPausaCopiaInterna { get; set; }
        public bool? swArrotondamento { get; set; }
        public string CodiceDocumento { get; set; }
        public string DescrizioneDocumento { get; set; }
        public int Sezionale { get; set; }
        /// <summary>
        /// NumeroCopie and the swRidotto, swArrotondamento and swStampaQuantita switches are
        /// nullable, so null means not set and is distinct from 0 or false.
        /// </summary>
        public int? NumeroCopie { get; set; }
        public bool? swStampaQuantita { get; set; }
        public decimal ScontoCassa { get; set; }
        public decimal Sconto01 { get; set; }
        public decimal TotaleImponibile { get; set; }
        public decimal TotaleImposta { get; set; }
        public decimal TotaleDocumento { get; set; }
        /// <summary>
        /// DataDocumento is nullable while DataScontrino is not; an unset DataScontrino reads as
        /// DateTime.MinValue.
        /// </summary>
        public DateTime? DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string Aspetto { get; set; }
        public string AziendaRagionprineVane { get; set; }
        public string AziendaIndirizzo { get; set; }
        public string AziendaLocalita { get; set; }
        public string AziendaCodiceFiscale { get; set; }
        public string AziendaPartitaIva { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        public string Cap { get; set; }
        public string PartitaIva { get; set; }
        public string CodiceFiscale { get; set; }
        public string CodiceLotteria { get; set; }
        public int CodiceScontrino { get; set; }
        public DateTime DataScontrino { get; set; }
        public int NumeroScontrino { get; set; }
        public int ChiusuraScontrino { get; set; }
        public string Matricola { get; set; }
        public string RegCassaNumeroScontrino { get; set; }

        /// <summary>
        /// The class has no constructor or initializers, so ListaArticoli and ListaIncassi are null
        /// until a caller assigns them.
        /// </summary>
        public ObservableCollection<RegistratoreCassaDettaglio> ListaArticoli { get; set; }

        public ObservableCollection<RegistratoreCassaIncasso> ListaIncassi { get; set; }
    }

    /// <summary>
    /// One sold row. Totale is stored as given; nothing here derives it from Quantita,
    /// PrezzoUnitario, Sconto01 or ScontoImporto, and AliquotaIVA may be null.
    /// </summary>
    public class RegistratoreCassaDettaglio
    {
        public string TipoRigo { get; set; }
        public string TipoServizio { get; set; }
        public string DescrizioneRigo { get; set; }
        public string Um { get; set; }
        public decimal Quantita { get; set; }
        public decimal PrezzoUnitario { get; set; }
        public decimal Sconto01 { get; set; }
        public decimal ScontoImporto { get; set; }
        public decimal Totale { get; set; }
        public string CodiceIVA { get; set; }
        public decimal? AliquotaIVA { get; set; }
        public int RepartoIva { get; set; }
        public string ScontoMerce { get; set; }
    }

    /// <summary>
    /// One payment line. Nothing here checks that the ImportoIncasso values of ListaIncassi add up
    /// to TotaleDocumento.
    /// </summary>
    public class RegistratoreCassaIncasso
    {
        public decimal ImportoIncasso { get; set; }
        public int TipoIncasso { get; set; }
        public string DescrizioneIncasso { get; set; }
    }
}
