/*
 * Holds data records for this module, with no logic except one derived count. Most classes derive
 * from ZENRELORModel, but only DatiQuery sends its setters through OnPropertyChanged, and only for
 * its first group of properties. Every other property is an auto-property that raises nothing.
 * Schedine owns a collection of SchedeComponenti and exposes its size as NumeroComponenti, and
 * each SchedeComponenti carries an Anagrafica from the GestioneAnagrafica model. DatiBasilicata
 * and DatiTuriweb do not derive from ZENRELORModel at all.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Linq;

namespace IstatHotel.Model
{
    /// <summary>
    /// Each instance is one row, numbered by Rigo, that pairs a country and a province with four
    /// counts each. Its properties are auto-properties, so setting them never calls
    /// OnPropertyChanged.
    /// </summary>
    public class ModelloIstatC59G : ZENRELORModel
    {
        public DateTime DataModello { get; set; }
        public int Progressivo { get; set; }
        public string Comune { get; set; }
        public string Denominazione { get; set; }
        public int CamereOccupate { get; set; }
        public int Rigo { get; set; }
        public string Nazione { get; set; }
        /// <summary>
        /// These counts are nullable, so a null means no value was set and stays distinct from an
        /// explicit zero.
        /// </summary>
        public int? NazionePresentiPrecedenti { get; set; }
        public int? NazioneArrivati { get; set; }
        public int? NazionePartiti { get; set; }
        public int? NazionePresenti { get; set; }
        public string Provincia { get; set; }
        public int? ProvinciaPresentiPrecedenti { get; set; }
        public int? ProvinciaArrivati { get; set; }
        public int? ProvinciaPartiti { get; set; }
        public int? ProvinciaPresenti { get; set; }
    }
    public class DatiQuery : ZENRELORModel
    {
        /// <summary>
        /// Each setter in this group stores the backing field before it raises OnPropertyChanged,
        /// so a handler that reads the property sees the new value. The notification fires on every
        /// set, even when the value is unchanged.
        /// </summary>
        private string codiceresidenzaistat;
        public string CodiceResidenzaIstat
        {
            get { return codiceresidenzaistat; }
            set { codiceresidenzaistat = value; OnPropertyChanged(nameof(CodiceResidenzaIstat)); }
        }
        private DateTime dataarrivo;
        public DateTime DataArrivo
        {
            get { return dataarrivo; }
            set { dataarrivo = value; OnPropertyChanged(nameof(DataArrivo)); }
        }
        private DateTime datapartenza;
        public DateTime DataPartenza
        {
            get { return datapartenza; }
            set { datapartenza = value; OnPropertyChanged(nameof(DataPartenza)); }
        }
        /// <summary>
        /// This flag has three states, and null is separate from false.
        /// </summary>
        private bool? swpresente;
        public bool? swPresente
        {
            get { return swpresente; }
            set { swpresente = value; OnPropertyChanged(nameof(swPresente)); }
        }
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }
        private int numeroschedina;
        public int NumeroSchedina
        {
            get { return numeroschedina; }
            set { numeroschedina = value; OnPropertyChanged(nameof(NumeroSchedina)); }
        }
        private string camera;
        public string Camera
        {
            get { return camera; }
            set { camera = value; OnPropertyChanged(nameof(Camera)); }
        }
        private string nome;
        public string Nome
        {
            get { return nome; }
            set { nome = value; OnPropertyChanged(nameof(Nome)); }
        }
        private string codicecomune;
        public string CodiceComune
        {
            get { return codicecomune; }
            set { codicecomune = value; OnPropertyChanged(nameof(CodiceComune)); }
        }
        private string sesso;
        public string Sesso
        {
            get { return sesso; }
            set { sesso = value; OnPropertyChanged(nameof(Sesso)); }
        }
        private DateTime? datanascita;
        public DateTime? DataNascita
        {
            get { return datanascita; }
            set { datanascita = value; OnPropertyChanged(nameof(DataNascita)); }
        }
        private string luogonascita;
        public string LuogoNascita
        {
            get { return luogonascita; }
            set { luogonascita = value; OnPropertyChanged(nameof(LuogoNascita)); }
        }
        private string provincianascita;
        public string ProvinciaNascita
        {
            get { return provincianascita; }
            set { provincianascita = value; OnPropertyChanged(nameof(ProvinciaNascita)); }
        }
        private string cittadinanza;
        public string Cittadinanza
        {
            get { return cittadinanza; }
            set { cittadinanza = value; OnPropertyChanged(nameof(Cittadinanza)); }
        }
        private int idgruppo;
        public int IdGruppo
        {
            get { return idgruppo; }
            set { idgruppo = value; OnPropertyChanged(nameof(IdGruppo)); }
        }
        private string esenzionetassa;
        public string EsenzioneTassa
        {
            get { return esenzionetassa; }
            set { esenzionetassa = value; OnPropertyChanged(nameof(EsenzioneTassa)); }
        }
        private DateTime? dataesenzionetassa;
        public DateTime? DataEsenzioneTassa
        {
            get { return dataesenzionetassa; }
            set { dataesenzionetassa = value; OnPropertyChanged(nameof(DataEsenzioneTassa)); }
        }
        /// <summary>
        /// From here on the properties are auto-properties and raise no notification, so a view
        /// bound to them does not refresh when they are set.
        /// </summary>
        public DateTime DataPrenotazione { get; set; }
        public int CodicePrenotazione { get; set; }
        public string ComuneNascita { get; set; }
        public bool? GruppoEffettivo { get; set; }
        public int IdSchedina { get; set; }
        public int Progressivo { get; set; }
    }
    /// <summary>
    /// Plain data with no change notification, unlike the classes derived from ZENRELORModel, so
    /// edits to an instance do not refresh bound views.
    /// </summary>
    public class DatiBasilicata
    {
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
        /// <summary>
        /// Stored on bridator own and not computed from DataArrivo and DataPartenza, so nothing here
        /// keeps it consistent with those dates.
        /// </summary>
        public int Notti { get; set; }
        public int Ospiti { get; set; }
        public int Camere { get; set; }
        public string Codice { get; set; }
        public string Risorsa { get; set; }
    }
    /// <summary>
    /// Like DatiBasilicata, this is a plain class with no change notification. Its ints default to
    /// 0 when they are never set.
    /// </summary>
    public class DatiTuriweb
    {
        public int Giorno { get; set; }
        public string Codice { get; set; }
        public int Arrivi { get; set; }
        public int Partenze { get; set; }
        public string CodiceProvincia { get; set; }
        public int GiornoArrivi { get; set; }
        public int GiornoPartenze { get; set; }
    }
    public class Schedine : ZENRELORModel
    {
        public int Progressivo { get; set; }
        public DateTime Data { get; set; }
        public string Camera { get; set; }
        /// <summary>
        /// The count is recomputed on every read through the System.Linq Count() extension, and it
        /// is 0 when Componenti is null. Adding a third member makes the next read return 3, but
        /// nothing notifies bound views, either when the collection changes or when it is replaced.
        /// </summary>
        public int NumeroComponenti { get { return (Componenti != null ? Componenti.Count() : 0); } }
        public bool? swGruppoEffettivo { get; set; }
        /// <summary>
        /// The setter can replace the whole collection or set it to null, and NumeroComponenti
        /// reflects that on its next read.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<SchedeComponenti> Componenti { get; set; }
    }
    public class SchedeComponenti : ZENRELORModel
    {
        public int Id { get; set; }
        public DateTime Data { get; set; }
        public int Progressivo { get; set; }
        /// <summary>
        /// This id is nullable, so a component can exist without a linked value, unlike Id, which
        /// defaults to 0.
        /// </summary>
        public int? IdPrenotazioniComponenti { get; set; }
        public string EsenzioneTassaSoggiorno { get; set; }
        public string Camera { get; set; }
        public Anagrafica Anagrafica { get; set; }
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
    }
    public class DatiPositano:ZENRELORModel
    {
        public string Tipo { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public DateTime DataArrivo { get; set; }
        /// <summary>
        /// The name is spelled with a lowercase p, unlike DataPartenza elsewhere, so any lookup by
        /// property name must use this exact spelling.
        /// </summary>
        public DateTime Datapartenza { get; set; }
        public int NumeroOspiti { get; set; }
    }
    /// <summary>
    /// IdComponente and IdSchedina are plain ints, so an unset reference reads as 0 instead of
    /// null.
    /// </summary>
    public class PartenzeBasilicata : ZENRELORModel
    {
        public DateTime Data { get; set; }
        public string Tipo { get; set; }
        public int IdComponente { get; set; }
        public DateTime DataArrivo { get; set; }
        public int IdSchedina { get; set; }
    }
}
