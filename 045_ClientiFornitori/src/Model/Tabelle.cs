using GestioneAnagrafica.Model;
using Libreria;
using System;

namespace ClientiFornitori.Model
{
    /// <summary>
    /// The lists and rows of the registry screen. Where a library already holds the same record,
    /// the class here is that record under the name the screen uses.
    /// </summary>
    public class Anagraficadati770 : GestioneAnagrafica.Model.Anagraficadati770 { }
    public class Zone : GestioneAnagrafica.Model.Zone { }
    public class SettoriAttivita : GestioneAnagrafica.Model.Settoriattivita { }
    public class Codiciiva : LibreriaContabilita.Model.Codiciiva { }
    public class Listinovendita : LibreriaMagazzino.Model.Listinovendita { }

    /// <summary>
    /// An agent of the sales data combo, shown by its internal description (the company name when
    /// it has none).
    /// </summary>
    public class Agenti : GestioneAnagrafica.Model.Agenti
    {
        public string DescrizioneInterna { get; set; }
    }

    public class ListaAnagrafica
    {
        public int Id { get; set; }
        public string RagionprineVane { get; set; }
    }

    public class CondizioniPagamento
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }

    public class Portospedizioni
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }

    public class Canali
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    public class Housekeepingtipicambio
    {
        public int Id { get; set; }
        public string Codice { get; set; }
    }

    public class Cancellationpolicy
    {
        public int? Id { get; set; }
        public string Descrizione { get; set; }
        public bool? swObsoleto { get; set; }
    }

    public class Listinihotel
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    public class Vettori
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public Anagrafica Anagrafica { get; set; }
    }

    /// <summary>
    /// A delivery destination of the customer: its own registry record, edited as a clone.
    /// </summary>
    public class Clifordestinazioni : ZENRELORModel
    {
        public int Id { get; set; }
        public int IdClifor { get; set; }
        public int IdAnagrafica { get; set; }
        public Anagrafica AnagraficaDestinazione { get; set; }
        public bool Selezionato { get; set; }
    }

    /// <summary>
    /// One row of the registry print (ClientiFornitori.rdlc).
    /// </summary>
    public class CliforStampa
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        public string Nazione { get; set; }
        public short? IdRegione { get; set; }
        public short? IdProvincia { get; set; }
        public string PartitaIva { get; set; }
        public string CodiceFiscale { get; set; }
        public string Telefono { get; set; }
        public string Fax { get; set; }
        public string FECodiceUfficioPA { get; set; }
        public string Zona { get; set; }
        public short? IdSettoreAttivita { get; set; }
    }

    /// <summary>
    /// A year and account type (C, F, S) in which the customer or supplier is used.
    /// </summary>
    public class CliforUtilizzo
    {
        public int Esercizio { get; set; }
        public string TipoUtilizzo { get; set; }
    }
}
