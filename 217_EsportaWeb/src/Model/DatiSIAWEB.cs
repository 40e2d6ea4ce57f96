/*
 * Declares plain data types with public auto-properties and no behavior, nesting into object
 * graphs: a DatoUpload holds a company's AziendeAttivita, each holding Rapportilavoro records,
 * each holding dated RapportiLavoroVarianti with per-weekday hours. DatiLicenziamenti pairs a
 * CodiceFiscaleAzienda with DataLicenziamento values for individual employment relationships. The
 * foglio presenze region models a request by consultant, company, month and year, and a response
 * listing FoglioPresenze, each with daily DettaglioPresenze rows. None of the list properties is
 * initialized here, so each is null until a caller or deserializer assigns it.
 */
using System;
using System.Collections.Generic;
using Libreria.GestioneTabelle;
using Libreria;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using System.Windows;
using System.Windows.Controls;

namespace EsportaWeb.Model
{
    /// <summary>
    /// Has the same two string members as Risposta but does not derive from it, so it cannot be
    /// used where a Risposta is expected.
    /// </summary>
    public class RispostaApp
    {

        public String esito { get; set; }
        public String errori { get; set; }
      
    }
    public class richiestacheckdownload
    {
        /// <summary>
        /// Nullable, so a request may leave the month unset; the other members are reference types
        /// and can likewise be null.
        /// </summary>
        public int? MeseCompetenza { get; set; }
        public string IdAzienda { get; set; }
        public string LicenzaUso { get; set; }
        public string DocumentoRichiesta { get; set; }
        public string IDConsulente { get; set; }
    }

    public class AziendeAttivita
    {
        public int IdAttivita { get; set; }
        public int Codice { get; set; }
        public string Descrizione { get; set; }
        public int? GiornoPatrono { get; set; }
        public int? MesePatrono { get; set; }
        public List<Rapportilavoro> RapportiLavoro { get; set; }
    }

    public class Rapportilavoro
    {
        public string CodiceFiscaleDipendente { get; set; }
        public int IdRapportolavoro { get; set; }
        public DateTime DataAssunzione { get; set; }
        /// <summary>
        /// Null when no DataLicenziamento is set, unlike DataAssunzione, which always holds a value
        /// and is DateTime.MinValue if never assigned.
        /// </summary>
        public DateTime? DataLicenziamento { get; set; }
        public string RagionprineVane { get; set; }
       
        public int? TipoPresenze { get; set; }
        public List<RapportiLavoroVarianti> Varianti { get; set; }
    }
    public class RapportiLavoroVarianti
    {
        public int IdrapportoLavoroVarianti { get; set; }
        public DateTime Decorrenza { get; set; }
        public DateTime? DataFine { get; set; }
        /// <summary>
        /// Each weekday's hours are nullable decimals, so an unset day stays null rather than zero.
        /// </summary>
        public decimal? OreLunedi { get; set; }
        public decimal? OreMartedi { get; set; }
        public decimal? OreMercoledi { get; set; }
        public decimal? OreGiovedi { get; set; }
        public decimal? OreVenerdi { get; set; }
        public decimal? OreSabato { get; set; }
        public decimal? OreDomenica { get; set; }
        public bool? swFestivitaLavorative { get; set; }
        public int? GiornoRiposo { get; set; }
        public string NoteAlConsulente { get; set; }
    }
    public class DatoUpload
    {
        public String CodiceFiscaleAzienda { get; set; }
        public List<AziendeAttivita> AttivitaAziendali { get; set; }
    }

    public class DatiLicenziamenti
    {
        public String CodiceFiscaleAzienda { get; set; }
        public List<DatoLicenziamento> Dati { get; set; }
    }

    public class DatoLicenziamento
    {
        public int IdRapportoLavoro { get; set; }
        public DateTime? DataLicenziamento { get; set; }
    }

    public class CodiciPresenza
    {
        public string LicenzaUso { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int? Tipo { get; set; }
        public bool Giornaliero { get; set; }
    }

    #region definizione foglio presenze
    public class GetFoglioPresenzeRequest
    {
        public string Consulente { get; set; }
        public string Azienda { get; set; }
        public int Mese { get; set; }
        public int Anno { get; set; }
    }

    /// <summary>
    /// Inherits esito and errori from Risposta and adds the returned sheets.
    /// </summary>
    public class GetFoglioPresenzeResponse:Risposta
    {
        public List<FoglioPresenze> Fogli { get; set; }
    }

    public class DettaglioPresenze
    {
        public int Id { get; set; }
        public DateTime Data { get; set; }
        public string Codicepresenza { get; set; }
        public decimal? Valore { get; set; }
        public decimal? Valoreappoggio { get; set; }
        public decimal? TotAltre { get; set; }
    }

    public class FoglioPresenze
    {
        /// <summary>
        /// Backing field for DettaglioPresenze; the property only reads and writes it, with no
        /// copying or null check.
        /// </summary>
        List<DettaglioPresenze> dettaglioPresenze;
        public Guid Id { get; set; }
        public int IdRapportoLavoroGae { get; set; }
        public string IdAzienda { get; set; }
        public int Anno { get; set; }
        public int Mese { get; set; }
        public String NoteDelConsulente { get; set; }
        public string NoteAlConsulente { get; set; }
        public List<DettaglioPresenze> DettaglioPresenze { get => dettaglioPresenze; set => dettaglioPresenze = value; }
        public int? GiornoRiposo { get; set; }
    }

    #endregion
}
