/*
 * Holds a plain studio record: name, VAT number, tax code, a legal address split into type,
 * street, number, town, postcode and locality, and phone, fax and e-mail. There is no base class,
 * so changes notify nothing.
 */
namespace DichiarazioneRedditi.Model
{
    public class Studio
	{
        public int Id { get; set; }

        public string RagionprineVane { get; set; }

        public string PartitaIva { get; set; }

        public string CodiceFiscale { get; set; }

        public int? TipologiaIndirizzoLegale { get; set; }

        public string IndirizzoLegale { get; set; }

        public string NumeroCivicoLegale { get; set; }

        public string ComuneLegale { get; set; }

        public string CapLegale { get; set; }

        public string LocalitaLegale { get; set; }

        public string NumeroTelefono1 { get; set; }

        public string NumeroFax { get; set; }

        public string IndirizzoEmail { get; set; }
    }
}
