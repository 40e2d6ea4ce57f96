/*
 * Settings record for a lodging facility, with parent company and activity as navigations. It
 * holds tourist-tax parameters, the receipt suffix, invoice logos, and credentials and endpoints
 * for several outside services. Tax periods, exemptions and closures each carry
 * IdStrutturaRicettiva and a navigation back to this class; interface settings use IdStruttura
 * instead. The constructor sets every child collection to an empty list, so children can be added
 * to a new facility object without null checks.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    /// <summary>
    /// Lodging facility with bridator tourist-tax rules, invoice layout and credentials for outside
    /// services.
    /// </summary>
    public class strutturericettive
    {
        /// <summary>
        /// Referenced as IdStrutturaRicettiva by tax periods, exemptions and closures, and as
        /// IdStruttura by interface settings.
        /// </summary>
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string TipoEsercizio { get; set; }
        public string Categoria { get; set; }
        /// <summary>
        /// A short, matching the IdAzienda type used on tabellafe.
        /// </summary>
        public short? IdAzienda { get; set; }
        public int? IdAttivita { get; set; }
        public string CodiceInvioIstat { get; set; }
        /// <summary>
        /// Amount, night cap and after-cap percentage are independent nullables, and this class
        /// computes nothing from them.
        /// </summary>
        public decimal? ImportoTassaSoggiorno { get; set; }
        public int? MaxPernottiTassaSoggiorno { get; set; }
        public decimal? PercentualeTassaSoggiornoDopoMax { get; set; }
        public bool? swTassaSoggiornoOmaggio { get; set; }
        public string CodiceIvaTassaSoggiorno { get; set; }
        public string SuffissoRicevute { get; set; }
        /// <summary>
        /// Channel manager type, user, password and hotel code are all nullable, so a facility that
        /// doesn't use them can leave them null.
        /// </summary>
        public string? TipoChannelManager { get; set; }
        public string? UtenteChannelManager { get; set; }
        public string? PasswordChannelManager { get; set; }
        public string? CodiceHotelChannelManager { get; set; }
        public string? PasswordInvioIstat { get; set; }
        public byte? Ordine { get; set; }
        /// <summary>
        /// The previous tax amount and its end date are separate nullables, and nothing here makes
        /// one depend on the other.
        /// </summary>
        public decimal? ImportoTassaSoggiornoPrecedente { get; set; }
        public DateTime? TermineTassaSoggiornoPrecedente { get; set; }
        public bool? sw2Vie { get; set; }
        /// <summary>
        /// Declared as a non-nullable string with no initializer, so a freshly constructed object
        /// still holds null here.
        /// </summary>
        public string TipoInvioAutomaticoDisponibilita { get; set; }
        public string? UsernameInvioIstat { get; set; }
        public int? MaxCamere { get; set; }
        public string? LogoIntestazioneFattura { get; set; }
        public string? LogoPiedeFattura { get; set; }
        public bool? swEsclusioneDatiAziendaFattura { get; set; }
        public string? UrlIstat { get; set; }
        public string? UrlCityTax { get; set; }
        public string? TipoStampaCorrispettivi { get; set; }
        public bool? swCodiciCamereAlfanumerici { get; set; }
        /// <summary>
        /// POAlias and POChiaveSegreta also exist on strutturericettiveinterfacciamenti. The same
        /// values can be kept at facility level or per interface row, and this class does not
        /// reconcile the two.
        /// </summary>
        public string? POAlias { get; set; }
        public string? POChiaveSegreta { get; set; }
        public string? PSWSUtente { get; set; }
        public string? PSWSPassword { get; set; }
        public string? PSWSWsKey { get; set; }
        public string? CodiceInvioCityTax { get; set; }
        public string? TokenInvioCityTax { get; set; }
        public string? CoverManagerAPIKEY { get; set; }
        public string? UsernameZtl { get; set; }
        public string? PasswordZtl { get; set; }
        public string? TwilioAccountSid { get; set; }
        public string? TwilioAuthToken { get; set; }
        public string? TwilioTelefono { get; set; }
        public string? CUSR { get; set; }
        public string? ApiKeyInvioIstat { get; set; }
        public bool? swPSAppartamenti { get; set; }

        /// <summary>
        /// The two single navigations are not set by the constructor and stay null until they are
        /// assigned.
        /// </summary>
        public virtual aziende aziende { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }

        public virtual List<servizireparti> servizireparti { get; set; }

        public virtual List<risorse> risorse { get; set; }
        public virtual List<prenotazioni> prenotazioni { get; set; }
        public virtual List<schedeps> schedeps { get; set; }
        public virtual List<strutturericettivechiusure> strutturericettivechiusure { get; set; }
        public virtual List<cassa> cassa { get; set; }
        public virtual List<struttureperioditassa> struttureperioditassa { get; set; }
        public virtual List<struttureesenzionitassa> struttureesenzionitassa { get; set; }
        public virtual List<pastierogati> pastierogati { get; set; }
        public virtual List<camerierepiani> camerierepiani { get; set; }
        public virtual List<budgethotel> budgethotel { get; set; }
        public virtual List<raccordihotel> raccordihotel { get; set; }
        public virtual List<matrimonicontatti> matrimonicontatti { get; set; }
        public virtual List<matrimonieventi> matrimonieventi { get; set; }
        public virtual List<strutturericettiveinterfacciamenti> strutturericettiveinterfacciamenti { get; set; }



        /// <summary>
        /// Assigns all fifteen collections declared above, so none of them is null on a freshly
        /// constructed object.
        /// </summary>
        public strutturericettive()
        {
            servizireparti = new List<servizireparti>();
            risorse = new List<risorse>();
            prenotazioni = new List<prenotazioni>();
            schedeps = new List<schedeps>();
            strutturericettivechiusure = new List<strutturericettivechiusure>();
            cassa = new List<cassa>();
            struttureperioditassa = new List<struttureperioditassa>();
            struttureesenzionitassa = new List<struttureesenzionitassa>();
            pastierogati = new List<pastierogati>();
            camerierepiani = new List<camerierepiani>();
            budgethotel = new List<budgethotel>();
            raccordihotel = new List<raccordihotel>();
            matrimonicontatti = new List<matrimonicontatti>();
            matrimonieventi = new List<matrimonieventi>();
            strutturericettiveinterfacciamenti = new List<strutturericettiveinterfacciamenti>();
        }
    }
}
