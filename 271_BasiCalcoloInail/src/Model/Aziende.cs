/*
 * Holds a company and its INAIL data as a tree. The company has positions and yearly rows, and
 * each position has yearly rates, self-employed persons with their own yearly rows, and
 * association contributions. Children point to their parent through id fields: IdAzienda,
 * IdInailPosizioni and IdInailArtigiani. The self-employed person's yearly list is the only
 * collection created with its object, so the others stay null until a caller assigns them.
 */
using System;
using System.Collections.ObjectModel;

namespace BasiCalcoloInail.Model
{
    /// <summary>
    /// A company with its INAIL positions and yearly data, as the import reads and updates them;
    /// swAggiornato marks the rows that the save writes.
    /// </summary>
    public class Aziende
    {
        public short Id { get; set; }
        public short Codice { get; set; }
        public string CodiceFiscale { get; set; }
        public string RagionprineVane { get; set; }
        /// <summary>
        /// InailSede, InailNumero and InailControCodice are all nullable, so a company may have
        /// none of them set.
        /// </summary>
        public int? InailSede { get; set; }
        public int? InailNumero { get; set; }
        public byte? InailControCodice { get; set; }
        public ObservableCollection<Aziendeinailposizioni> ListaPosizioni { get; set; }
        public ObservableCollection<Aziendedatiannuali> DatiAnnuali { get; set; }
    }

    public class Aziendedatiannuali
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        /// <summary>
        /// Anno is a short here and in Aziendeinailposizionianno but an int in
        /// Aziendeinailartigianianno, so an int year must be narrowed before it is stored here.
        /// </summary>
        public short Anno { get; set; }
        public decimal? ImportoAnticipatoInail { get; set; }
        /// <summary>
        /// A plain bool, so every newly built row starts as not updated until code sets it.
        /// </summary>
        public bool swAggiornato { get; set; }
    }

    public class Aziendeinailposizioni
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public string Descrizione { get; set; }
        public int? Numero { get; set; }
        public short? VoceTariffa { get; set; }
        public short? VoceTariffa2000 { get; set; }
        public ObservableCollection<Aziendeinailposizionianno> DatiAnnuali { get; set; }
        public ObservableCollection<Aziendeinailartigiani> DatiArtigiani { get; set; }
        public ObservableCollection<Aziendeinailcontributi> DatiContributi { get; set; }
    }

    public class Aziendeinailposizionianno
    {
        public int Id { get; set; }
        /// <summary>
        /// A non-nullable int, while the self-employed and contribution rows carry a nullable
        /// IdInailPosizioni.
        /// </summary>
        public int IdInailPosizioni { get; set; }
        public short Anno { get; set; }
        public decimal? Tasso { get; set; }
        public decimal? ImportoPresunto { get; set; }
        public decimal? RiduzioneL1472013 { get; set; }
        public bool swAggiornato { get; set; }
    }

    /// <summary>A self-employed insured person of a position, with the yearly pay and premium.</summary>
    public class Aziendeinailartigiani
    {
        public int Id { get; set; }
        public int? IdInailPosizioni { get; set; }
        public string CodiceFiscale { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        /// <summary>
        /// Created empty with the object, so yearly rows can be added without a null check.
        /// </summary>
        public ObservableCollection<Aziendeinailartigianianno> DatiAnnuali { get; set; } = new ObservableCollection<Aziendeinailartigianianno>();
        public bool swAggiornato { get; set; }
    }

    public class Aziendeinailartigianianno
    {
        public int Id { get; set; }
        public int IdInailArtigiani { get; set; }
        public int Anno { get; set; }
        /// <summary>
        /// An int, so it holds whole amounts only, unlike the decimal Premio beside it.
        /// </summary>
        public int? RetribuzioneConvenzionale { get; set; }
        public decimal? Premio { get; set; }
        public decimal? RiduzioneL1472013 { get; set; }
        public bool swAggiornato { get; set; }
    }

    /// <summary>An association contribution of a position (its acronym, rate, minimum, maximum, fixed share, amount paid).</summary>
    public class Aziendeinailcontributi
    {
        public int Id { get; set; }
        public int? IdInailPosizioni { get; set; }
        public string Sigla { get; set; }
        public string Descrizione { get; set; }
        public int? CodiceF24 { get; set; }
        public int? FormaEsazione { get; set; }
        public decimal? Aliquota { get; set; }
        public decimal? ImportoMinimo { get; set; }
        public decimal? ImportoMassimo { get; set; }
        public decimal? QuotaFissa { get; set; }
        public decimal? ImportoAnticipato { get; set; }
        /// <summary>
        /// As on the other rows, a new object has this set to false.
        /// </summary>
        public bool swAggiornato { get; set; }
    }
}
