/*
 * Declares data-holding classes with auto-properties and no behaviour, except for a list type that
 * joins the descriptions of the selected Settoriattivita entries into one string. Aziende,
 * AziendeSedi, ClientiFornitori, Clifordestinazioni, CarichprineVani and Vettori each carry both
 * an IdAnagrafica key and a DatiAnagrafici object. Nothing here keeps the key and the object in
 * step, so code that fills one must fill the other. DatiAnnuali and Settoriattivita derive from
 * ZENRELORModel but use auto-properties, so changing them raises no OnPropertyChanged.
 */
namespace FatturazioneElettronica.Model
{
    #region Using

    using System;
    using System.Collections.ObjectModel;
    using System.Linq;
    using Libreria;

#pragma warning disable SA1310 // Field names must not contain underscore.
#pragma warning disable SA1118 // Parameter must not span multiple lines.

    #endregion

    /// <summary>
    /// One block of personal and address data, embedded by several records. Its own IdAnagrafica is
    /// independent of the owner's IdAnagrafica and may differ from it or be null.
    /// </summary>
    public class DatiAnagrafici
    {
        /// <summary>
        /// Nullable, so a block assembled before it has been stored can have no id.
        /// </summary>
        public int? IdAnagrafica { get; set; }
        public string TipoSoggetto { get; set; }
        public string RagionprineVane { get; set; }
        public string Cognome { get; set; }
        public string Nome { get; set; }
        public string CodiceFiscale { get; set; }
        public string PartitaIva { get; set; }
        public string ComuneLegale { get; set; }
        public string CodiceIso2 { get; set; }
        public string Localita { get; set; }
        public int? TipologiaIndirizzoLegale { get; set; }
        public string IndirizzoLegale { get; set; }
        public string NumeroCivicoLegale { get; set; }
        public string Indirizzo { get; set; }
        public string CodiceAuto { get; set; }
        public string Cap { get; set; }
        public string Telefono { get; set; }
        public string NumeroFax { get; set; }
        public string Nazione { get; set; }
        /// <summary>
        /// Both region and province ids are short?, and null means not set.
        /// </summary>
        public short? IdRegione { get; set; }
        public short? IdProvincia { get; set; }
        public string Email { get; set; }
        public string FECodiceUfficioPA { get; set; }
        public string EmailPec { get; set; }
        public string FERiferimentoAmministrativo { get; set; }
        public string FECausale { get; set; }
    }

    /// <summary>
    /// Company record. Bridator personal data is held by reference through IdAnagrafica and
    /// DatiAnagrafici.
    /// </summary>
    public class Aziende
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        /// <summary>
        /// Here the key is a non-nullable int, so when it is unset it reads 0 while
        /// DatiAnagrafici.IdAnagrafica would read null.
        /// </summary>
        public int IdAnagrafica { get; set; }
        public DatiAnagrafici DatiAnagrafici { get; set; }
        public bool? swDomicilioStabileOrganizzazione { get; set; }
        public string CameraCommercio { get; set; }
        public string NumeroIscrizioneRegistro { get; set; }
        public decimal? CapitalprineVane { get; set; }
        public bool? swSocioUnico { get; set; }
        public int? StatoSocieta { get; set; }
        public string FormaGiuridica { get; set; }
        public int? FEIdFE { get; set; }
        public string FEIndirizzoEmailInvioXML { get; set; }
        public string FETipoInvioXML { get; set; }
        public string FECartellaImportFile { get; set; }
        /// <summary>
        /// Both deferred-sending flags are bool?, so readers must treat null as a third state
        /// distinct from false.
        /// </summary>
        public bool? FEswInvioDifferito { get; set; }
        public bool? FEswInvioDifferitoEmail { get; set; }
    }

    public class AziendeSedi
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public int IdAziende { get; set; }
        public int IdAnagrafica { get; set; }
        public DatiAnagrafici DatiAnagrafici { get; set; }
    }

    public class Aziendeattivita
    {
        public int Id { get; set; }
        /// <summary>
        /// IdAziende is a short here, as in Deposito and CarichprineVani, while Aziende.Id is an
        /// int, so copying Aziende.Id into it needs an explicit cast.
        /// </summary>
        public short IdAziende { get; set; }
        /// <summary>
        /// byte Codice holds only 0 to 255.
        /// </summary>
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
        public int? IdSede { get; set; }
    }

    public class DatiAnnuali : ZENRELORModel
    {
        public int Id { get; set; }
        public int IdAzienda { get; set; }
        public int IdAttivita { get; set; }
        public int Anno { get; set; }
		public string FERegimeFiscale { get; set; }
		public string RegimeIVA { get; set; }
	}

    public class ClientiFornitori
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int Codice { get; set; }
        public DatiAnagrafici DatiAnagrafici { get; set; }
        public bool? swDomicilioStabileOrganizzazione { get; set; }
        public int? IdRappresentanteFiscale { get; set; }
        public int? IdClienteContabilizzazioneFatture { get; set; }
        public bool? swSplitPayment { get; set; }
        public int? IdSettoreAttivita { get; set; }
        public bool? swAutofattura { get; set; }
        public bool? swEscludiFE { get; set; }
        public DateTime? InizioEsenzioneIva { get; set; }
        public DateTime? FineEsenzioneIva { get; set; }
        public string NumeroEsenzioneIva { get; set; }
        public DateTime? DataEsenzioneIva { get; set; }
        public string ProtocolloEsenzioneIva { get; set; }
    }

    public class Clifordestinazioni
    {
        public int Id { get; set; }
        public int IdClifor { get; set; }
        public int IdAnagrafica { get; set; }
        public DatiAnagrafici DatiAnagrafici { get; set; }
    }

    public class CarichprineVani
    {
        public int Id { get; set; }
        public short IdAziende { get; set; }
        public int IdAnagrafica { get; set; }
        public byte Carica { get; set; }
        public DatiAnagrafici DatiAnagrafici { get; set; }
    }

    public class Anagrafica
    {
        public int Id { get; set; }
        public string TipoSoggetto { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
        public string PartitaIva { get; set; }
    }

    public class Causalitrasporto
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    public class Settoriattivita : ZENRELORModel
    {
        public short Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int? ContoCliente { get; set; }
        public int? ContoFornitore { get; set; }
        public int? ContoSocio { get; set; }
        public bool? swPredefinito { get; set; }
        public bool? swSettoreGruppi { get; set; }
        public bool? swRegimeSpeciale { get; set; }

		/// <summary>
		/// IsSelected is the flag ObservableSettoriattivitaList.ToString tests; as an auto-property
		/// it raises no notification when toggled.
		/// </summary>
		public bool IsSelected { get; set; }
	}

	public class ObservableSettoriattivitaList : ObservableCollection<Settoriattivita>
	{
		public ObservableSettoriattivitaList()
		{
		}
		/// <summary>
		/// Joins the Descrizione of each selected item, in list order, with commas. For example, A
		/// (selected), B (not selected) and C (selected) give "A,C"; with nothing selected the
		/// result is the empty string.
		/// </summary>
		public override string ToString()
		{
			System.Text.StringBuilder stringBuilder = new System.Text.StringBuilder();
			foreach (Settoriattivita o in Items)
			{
				// A null Descrizione appends nothing, but its comma is still added, so it leaves
				// an empty slot, as in "A,,C".
				if (o.IsSelected) {
					stringBuilder.Append(o.Descrizione);
					stringBuilder.Append(',');
				}
			}
			// TrimEnd strips every trailing comma, not only the last separator, so a final
			// Descrizione that itself ends in commas loses those too.
			return stringBuilder.ToString().TrimEnd(',');
		}
	}

	public class Deposito
    {
        public int Id { get; set; }
        public short IdAziende { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int? IdAziendeAttivita { get; set; }
        public int IdSede { get; set; }
    }

    public class Vettori
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public DatiAnagrafici DatiAnagrafici { get; set; }
    }

    public class Account
    {
        public int Id { get; set; }
        public string IndirizzoEmail { get; set; }
        public string ServerSMTP { get; set; }
        public short PortaSMTP { get; set; }
        public string Username { get; set; }
        public string Password { get; set; }
        public string Descrizione { get; set; }
        public bool? Predefinito { get; set; }
        public string Firma { get; set; }
        public bool? swConfermaRicezione { get; set; }
        public bool? swCCStesso { get; set; }
        public bool? swSSL { get; set; }
        public bool? swTSL { get; set; }
        public int IdTecnico { get; set; }
    }
}

#pragma warning restore SA1118 // Parameter must not span multiple lines.
#pragma warning restore SA1310 // Field names must not contain underscore.
