/*
 * Flat export row that brings Anagrafica and Clifor columns into one object, each property tagged
 * with an OrdineClasse Valore running 1 to 46 with no gap or repeat. Positions 2 to 29 carry
 * Anagrafica property names, 30 to 43 mostly Clifor ones, and IdAnagrafica sits at 44. The row has
 * no logic, so whatever fills it sets every value, and a new column needs its own Valore to keep
 * the sequence.
 */
using ExportCPAzienda.Model;
using Libreria;

namespace ExportCPAzienda.Model
{
    public class Cliforexport
    {
        /// <summary>
        /// Both Anagrafica and Clifor have an int Id, and nothing here says which one fills this
        /// property; IdAnagrafica is kept separately at 44.
        /// </summary>
        [OrdineClasse(Valore = 1)]
        public int Id { get; set; }
        [OrdineClasse(Valore = 2)]
        public string TipoSoggetto { get; set; }
        [OrdineClasse(Valore = 3)]
        public string Cognome { get; set; }
        [OrdineClasse(Valore = 4)]
        public string Nome { get; set; }
        [OrdineClasse(Valore = 5)]
        public string RagionprineVane { get; set; }
        [OrdineClasse(Valore = 6)]
        public string DescrizioneInterna { get; set; }
        [OrdineClasse(Valore = 7)]
        public string CodiceFiscale { get; set; }
        [OrdineClasse(Valore = 8)]
        public string PartitaIva { get; set; }
        [OrdineClasse(Valore = 9)]
        public string Sesso { get; set; }
        /// <summary>
        /// A string rather than the DateTime? of Anagrafica.DataNascita, so the date must be turned
        /// into text before it is set here.
        /// </summary>
        [OrdineClasse(Valore = 10)]
        public string DataNascita { get; set; }
        [OrdineClasse(Valore = 11)]
        public string LuogoNascita { get; set; }
        [OrdineClasse(Valore = 12)]
        public string IndirizzoLegale { get; set; }
        [OrdineClasse(Valore = 13)]
        public string ComuneLegale { get; set; }
        [OrdineClasse(Valore = 14)]
        public string LocalitaLegale { get; set; }
        [OrdineClasse(Valore = 15)]
        public string CapLegale { get; set; }
        [OrdineClasse(Valore = 16)]
        public string NumeroTelefono1 { get; set; }
        [OrdineClasse(Valore = 17)]
        public string NumeroTelefono2 { get; set; }
        [OrdineClasse(Valore = 18)]
        public string NumeroTelefono3 { get; set; }
        [OrdineClasse(Valore = 19)]
        public string NumeroFax { get; set; }
        [OrdineClasse(Valore = 20)]
        public string NumeroCellulare { get; set; }
        [OrdineClasse(Valore = 21)]
        public string IndirizzoDomicilio { get; set; }
        [OrdineClasse(Valore = 22)]
        public string ComuneDomicilio { get; set; }
        /// <summary>
        /// An int?, as in Anagrafica, while CapLegale above is a string, so the two postal codes
        /// keep different types in the export too.
        /// </summary>
        [OrdineClasse(Valore = 23)]
        public int? CapDomicilio { get; set; }
        [OrdineClasse(Valore = 24)]
        public string TelefonoDomicilio { get; set; }
        [OrdineClasse(Valore = 25)]
        public string IndirizzoEmail { get; set; }
        [OrdineClasse(Valore = 26)]
        public string SitoInternet { get; set; }
        [OrdineClasse(Valore = 27)]
        public string Annotazioni { get; set; }
        [OrdineClasse(Valore = 28)]
        public string Cittadinanza { get; set; }
        [OrdineClasse(Valore = 29)]
        public string IndirizzoEmailPEC { get; set; }
        [OrdineClasse(Valore = 30)]
        public int Codice { get; set; }
        [OrdineClasse(Valore = 31)]
        public string CondizionePagamento { get; set; }
        [OrdineClasse(Valore = 32)]
        public string Iban { get; set; }
        [OrdineClasse(Valore = 33)]
        public string Bic { get; set; }
        [OrdineClasse(Valore = 34)]
        public string TipologiaRid { get; set; }
        [OrdineClasse(Valore = 35)]
        public string Zona { get; set; }
        /// <summary>
        /// A string in place of Clifor.IdSettoreAttivita, which is a short?, so this column is not
        /// a direct copy of that value.
        /// </summary>
        [OrdineClasse(Valore = 36)]
        public string SettoreAttivita { get; set; }
        [OrdineClasse(Valore = 37)]
        public bool? swCalcoloSpeseFattura { get; set; }
        [OrdineClasse(Valore = 38)]
        public string AvvisoEmissioneDocumenti { get; set; }
        [OrdineClasse(Valore = 39)]
        public bool? swSplitPayment { get; set; }
        [OrdineClasse(Valore = 40)]
        public bool? swInvioDocumentiPdf { get; set; }
        [OrdineClasse(Valore = 41)]
        public string IndirizzoEmailInvioDocumenti { get; set; }
        [OrdineClasse(Valore = 42)]
        public string MandatoRid { get; set; }
        /// <summary>
        /// A string where Clifor.SottoscrizioneMandatoRid is DateTime?; like DataNascita, it takes
        /// the date as text.
        /// </summary>
        [OrdineClasse(Valore = 43)]
        public string SottoscrizioneMandatoRid { get; set; }

        [OrdineClasse(Valore = 44)]
        public int IdAnagrafica { get; set; }
        /// <summary>
        /// Neither Anagrafica nor Clifor has a property named CodiceSDI or Provinca, so these two
        /// cannot be copied from them by name.
        /// </summary>
        [OrdineClasse(Valore = 45)]
        public string CodiceSDI { get; set; }
        [OrdineClasse(Valore = 46)]
        public string Provinca { get; set; }
    }
}
