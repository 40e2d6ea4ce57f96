/*
 * Holds a customer or supplier's registry record with no behaviour: identity and tax codes, legal
 * and home addresses, phone and email contacts, foreign identifiers and free notes. Whatever fills
 * an instance decides which fields are set. Primanota and Primanotaconti each carry one as
 * AnagraficaCliente.
 */
using System;

namespace Primanota
{
    namespace Model
    {
        /// <summary>
        /// Registry data for a customer or supplier, written as plain properties with no length or
        /// format checks. Most fields are strings and may be null or empty. Both Cognome/Nome and
        /// RagionprineVane are present, and nothing here picks one based on TipoSoggetto.
        /// </summary>
        public class Anagrafica
        {
            public string RicercaBreve { get; set; }
            public string TipoSoggetto { get; set; }
            public string Cognome { get; set; }
            public string Nome { get; set; }
            public string RagionprineVane { get; set; }
            public string DescrizioneInterna { get; set; }
            public string CodiceFiscale { get; set; }
            public string PartitaIva { get; set; }
            public string Sesso { get; set; }
            /// <summary>
            /// Nullable, so a record with no birth date holds null rather than DateTime.MinValue.
            /// </summary>
            public DateTime? DataNascita { get; set; }
            public string LuogoNascita { get; set; }
            /// <summary>
            /// Nullable integer code; nothing in this class reads or maps its values.
            /// </summary>
            public int? TipologiaIndirizzoLegale { get; set; }
            public string IndirizzoLegale { get; set; }
            public string NumeroCivicoLegale { get; set; }
            public string ComuneLegale { get; set; }
            public string LocalitaLegale { get; set; }
            public string CapLegale { get; set; }
            public string CodiceFiscaleEstero { get; set; }
            public string CodiceIvaEstero { get; set; }
            public string StatoFederato { get; set; }
            /// <summary>
            /// The legal and home change dates are separate nullables, and setting an address does
            /// not set either date.
            /// </summary>
            public DateTime? DataCambioLegale { get; set; }
            public string NumeroTelefono1 { get; set; }
            public string NumeroTelefono2 { get; set; }
            public string NumeroTelefono3 { get; set; }
            public string NumeroFax { get; set; }
            public string NumeroCellulare { get; set; }
            public DateTime? DataCambioDomicilio { get; set; }
            public string IndirizzoDomicilio { get; set; }
            public string ComuneDomicilio { get; set; }
            /// <summary>
            /// Unlike CapLegale, this is a nullable int, so only numeric values fit and null means
            /// not set.
            /// </summary>
            public int? CapDomicilio { get; set; }
            public string TelefonoDomicilio { get; set; }
            public string IndirizzoEmail { get; set; }
            public string SitoInternet { get; set; }
            public string Annotazioni { get; set; }
            public string StatoCivile { get; set; }
            public string TitoloStudio { get; set; }
            public string Cittadinanza { get; set; }
            public string CodicePaeseEstero { get; set; }
            public string IdentificativoFiscaleEstero { get; set; }
            public string IndirizzoEmailPEC { get; set; }
            public string CodiceCuc { get; set; }
            public string FECodiceUfficioPA { get; set; }
        }
    }
}
