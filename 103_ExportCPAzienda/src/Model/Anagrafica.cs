/*
 * Holds one Anagrafica row as a plain data class of auto-properties with no logic, so every value
 * is set and read from outside. Almost every column is a string or a nullable value type, with
 * nullable reference checks disabled; Id alone is a non-nullable value type. Flags carry the sw
 * prefix and are bool?, giving three states: true, false, or null for not set. Twenty-eight of
 * these properties reappear in Cliforexport under the same name, and DataNascita alone changes
 * type there.
 */
using System;

#nullable disable

namespace ExportCPAzienda.Model
{
    /// <summary>
    /// Personal or company master record. Cliforexport copies bridator columns from here together with
    /// those of Clifor.
    /// </summary>
    public class Anagrafica
    {
        /// <summary>
        /// Non-nullable int, so a newly constructed instance has Id 0 until it is assigned;
        /// Clifor.IdAnagrafica and Cliforexport.IdAnagrafica use the same int type.
        /// </summary>
        public int Id { get; set; }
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
        /// Nullable DateTime here, while Cliforexport.DataNascita is a string, so copying it needs
        /// a conversion to text and a choice of what a null date becomes.
        /// </summary>
        public DateTime? DataNascita { get; set; }
        public string LuogoNascita { get; set; }
        public int? TipologiaIndirizzoLegale { get; set; }
        public string IndirizzoLegale { get; set; }
        public string NumeroCivicoLegale { get; set; }
        public string ComuneLegale { get; set; }
        public string LocalitaLegale { get; set; }
        /// <summary>
        /// CapLegale is a string but CapDomicilio is int?, so the two postal codes do not share a
        /// type; a numeric value keeps no leading zero, so 01234 read into CapDomicilio is 1234.
        /// </summary>
        public string CapLegale { get; set; }
        public string CodiceFiscaleEstero { get; set; }
        public string CodiceIvaEstero { get; set; }
        public string StatoFederato { get; set; }
        public DateTime? DataCambioLegale { get; set; }
        public string NumeroTelefono1 { get; set; }
        public string NumeroTelefono2 { get; set; }
        public string NumeroTelefono3 { get; set; }
        public string NumeroFax { get; set; }
        public string NumeroCellulare { get; set; }
        public DateTime? DataCambioDomicilio { get; set; }
        public string IndirizzoDomicilio { get; set; }
        public string ComuneDomicilio { get; set; }
        public int? CapDomicilio { get; set; }
        public string TelefonoDomicilio { get; set; }
        public string IndirizzoEmail { get; set; }
        public string SitoInternet { get; set; }
        public string Annotazioni { get; set; }
        public string StatoCivile { get; set; }
        public string TitoloStudio { get; set; }
        /// <summary>
        /// As with the other sw flags, null differs from false: a test such as == true treats null
        /// the same as false, and GetValueOrDefault() also yields false.
        /// </summary>
        public bool? swInabile { get; set; }
        public DateTime? DataInabilita { get; set; }
        public string CodiceAttoInabilita { get; set; }
        public int? IdTipoIncasso { get; set; }
        public string TipoDocumentoEC { get; set; }
        public string NumeroDocumentoEC { get; set; }
        public string TipoPermessoEC { get; set; }
        public DateTime? ScadenzaPermessoEC { get; set; }
        public string Cittadinanza { get; set; }
        public string CodiceSia { get; set; }
        public int? IdTipologieRisorse { get; set; }
        public int? IdCtrHotel { get; set; }
        public string DocumentoTipo { get; set; }
        public string DocumentoNumero { get; set; }
        public DateTime? DocumentoData { get; set; }
        public string DocumentoLuogoRilascio { get; set; }
        public string Titolo { get; set; }
        public string IntestaCorrispondenza { get; set; }
        public string Veicolo { get; set; }
        public string VeicoloTarga { get; set; }
        public string CCIntestatario { get; set; }
        public string CCNumero { get; set; }
        public string CCCvv { get; set; }
        /// <summary>
        /// CCScadenzaMese is a byte? and CCScadenzaAnno a short?, so the month accepts 0 to 255 and
        /// this class holds no calendar range check.
        /// </summary>
        public byte? CCScadenzaMese { get; set; }
        public short? CCScadenzaAnno { get; set; }
        public bool? swConsensoMessaggi { get; set; }
        public bool? swConsensoMarketing { get; set; }
        public int? IdArrangiamento { get; set; }
        public string CodicePaeseEstero { get; set; }
        public string IdentificativoFiscaleEstero { get; set; }
        public string QuesturaDocumentoEC { get; set; }
        public string IndirizzoEmailPEC { get; set; }
        public bool? swRubrica { get; set; }
        public string Livello { get; set; }
        public string NotaRistorante { get; set; }
        public int? CodiceRubrica { get; set; }
        public DateTime? DataUltimaModifica { get; set; }
        public string CodiceCuc { get; set; }
        public string FECodiceUfficioPA { get; set; }
        public string CodiceRegistrazione { get; set; }
        public bool? swDomicilioStabileOrganizzazione { get; set; }
        public int? IdLingua { get; set; }
        public bool? swConsensoConservazione { get; set; }
        public bool? swConsensoComunicazioneEsterni { get; set; }
        public string FERiferimentoAmministrativo { get; set; }
        public string FECausale { get; set; }
        public string FESezione { get; set; }
        public string FENumeroDocumento { get; set; }
        public DateTime? FEDataDocumento { get; set; }
        public string FECodiceCommessaConvenzione { get; set; }
        public string FECodiceCUP { get; set; }
        public string FECodiceCIG { get; set; }
        /// <summary>
        /// IdMappatura and IdMappaturaStringa are independent properties; nothing here keeps the
        /// int and the string in step.
        /// </summary>
        public int? IdMappatura { get; set; }
        public string IdMappaturaStringa { get; set; }
        public int? IdAgenziaHotel { get; set; }
        public bool? swTargaStraniera { get; set; }
        public int? TipoVeicolo { get; set; }
    }
}
