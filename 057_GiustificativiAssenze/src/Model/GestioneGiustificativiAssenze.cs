/*
 * Holds the data models for recording absence records. There is a filter object with company,
 * activity, cost centre, period, employee and code choices. There are employee, attendance-code
 * and cost-centre rows with selection flags. There is the absence record itself, which checks its
 * required fields, and the payroll event it can point to. Most entity classes derive from
 * ZENRELORModel and raise OnPropertyChanged with the property name written as a string literal, so
 * renaming a property means changing that literal too, or bindings stop updating. The two
 * observable lists turn their selected items into comma-separated text, and the cost-centre list
 * also raises a reload event each time that text is built.
 */
using Controlli.Command;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
using System.Linq;
using System.Text;

namespace GiustificativiAssenze.Model
{
    /// <summary>
    /// In questa classe ci sono i parametri che possono essere inseriti nel TAG del Button che apre il CalendarioAssenzeView
    /// in questo modo le informazioni vanno dalla ListaDipendentiView al modello GestioneGiustificativiAssenze
    /// </summary>
    public class GestioneGiustificativiAssenze : ZENRELORModel
    {
        /// <summary>
        /// Azienda, Attivita and CentroCosto, like MeseCorrente and AnnoCorrente below, are plain
        /// auto-properties that raise no change notification, so a view already bound to them does
        /// not see a value assigned later.
        /// </summary>
        public Aziende Azienda { get; set; }
        public Attivita Attivita { get; set; }
        public Libreria.GestioneTabelle.Tabelle CentroCosto { get; set; }
        public int MeseCorrente { get; set; } //0= tutti altrimenti solo un singolo mese
        public int AnnoCorrente { get; set; }
        Presenzecodici codicepresenza;
        /// <summary>
        /// Single attendance code used as a filter; unlike Giustificativiassenze.CodicePresenza,
        /// this setter stores no id alongside the object.
        /// </summary>
        public Presenzecodici CodicePresenza
        {
            get { return codicepresenza; }
            set { codicepresenza = value; OnPropertyChanged("CodicePresenza"); }
        }
        Dipendenti dipendente;
        /// <summary>
        /// Replacing the employee notifies the view; changes made to properties of the same
        /// Dipendenti instance notify through that instance instead.
        /// </summary>
        public Dipendenti Dipendente
        {
            get { return dipendente; }
            set { dipendente = value; OnPropertyChanged("Dipendente"); }
        }
        DateTime dalladata;
        /// <summary>
        /// DallaData and AllaData are stored as given: nothing here checks that DallaData is not
        /// after AllaData, and an unassigned value stays DateTime.MinValue.
        /// </summary>
        public DateTime DallaData
        {
            get { return dalladata; }
            set { dalladata = value; OnPropertyChanged("DallaData"); }
        }
        DateTime alladata;
        public DateTime AllaData
        {
            get { return alladata; }
            set { alladata = value; OnPropertyChanged("AllaData"); }
        }
        /// <summary>
        /// Sort flag for the employee list; it only notifies, and bridator effect depends on the code
        /// that reads it.
        /// </summary>
        bool swordinedipendenti;
        public bool swOrdineDipendenti
        {
            get { return swordinedipendenti; }
            set { swordinedipendenti = value; OnPropertyChanged("swOrdineDipendenti"); }
        }
        bool swcentricostotutti;
        /// <summary>
        /// Like swOrdineDipendenti, this only stores the value and notifies; what it changes is
        /// decided by the code that reads it.
        /// </summary>
        public bool swCentriCostoTutti
        {
            get { return swcentricostotutti; }
            set { swcentricostotutti = value; OnPropertyChanged("swCentriCostoTutti"); }
        }
        List<int> listaidcodicipresenza;
        /// <summary>
        /// Notification fires only when a whole new list is assigned; Add or Remove on the existing
        /// List&lt;int&gt; raise nothing, so edits made in place are not seen by bindings until the
        /// property is reassigned.
        /// </summary>
        public List<int> ListaIdCodiciPresenza
        {
            get { return listaidcodicipresenza; }
            set { listaidcodicipresenza = value; OnPropertyChanged("ListaIdCodiciPresenza"); }
        }
        string totali;
        /// <summary>
        /// Display text only; this class never computes it, callers build it and assign it.
        /// </summary>
        public string Totali
        {
            get { return totali; }
            set { totali = value; OnPropertyChanged("Totali"); }
        }
    }
    /// <summary>
    /// Employee row offered for selection: an Id and ProgressivoAssunzione pair, a display name, a
    /// hiring date, an optional termination date and an optional cost-centre id; every property
    /// notifies on assignment.
    /// </summary>
    public class Dipendenti : ZENRELORModel
    {
        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        int progressivoassunzione;
        public int ProgressivoAssunzione
        {
            get { return progressivoassunzione; }
            set { progressivoassunzione = value; OnPropertyChanged("ProgressivoAssunzione"); }
        }
        string nome;
        public string Nome
        {
            get { return nome; }
            set { nome = value; OnPropertyChanged("Nome"); }
        }
        DateTime dataassunzione;
        public DateTime DataAssunzione
        {
            get { return dataassunzione; }
            set { dataassunzione = value; OnPropertyChanged("DataAssunzione"); }
        }
        DateTime? datalicenziamento;
        /// <summary>
        /// Null when no termination date is set; DataAssunzione, being non-nullable, is
        /// DateTime.MinValue when unset instead.
        /// </summary>
        public DateTime? DataLicenziamento
        {
            get { return datalicenziamento; }
            set { datalicenziamento = value; OnPropertyChanged("DataLicenziamento"); }
        }
        int? idcentrocosto;
        /// <summary>
        /// Null when the employee carries no cost-centre id, so comparisons against a cost-centre
        /// id must allow for a missing value.
        /// </summary>
        public int? IdCentroCosto
        {
            get { return idcentrocosto; }
            set { idcentrocosto = value; OnPropertyChanged("IdCentroCosto"); }
        }
    }
    /// <summary>
    /// Attendance code row. swStampaLibroUnico, swEsclusioneGGRetribuiti and swEsclusioneGGFiscali
    /// are nullable and can be true, false or unset, while swInputOre is a plain bool that defaults
    /// to false.
    /// </summary>
    public class Presenzecodici : ZENRELORModel
    {
        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        string codice;
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        bool swinputore;
        public bool swInputOre
        {
            get { return swinputore; }
            set { swinputore = value; OnPropertyChanged("swInputOre"); }
        }
        bool? swstampalibrounico;
        public bool? swStampaLibroUnico
        {
            get { return swstampalibrounico; }
            set { swstampalibrounico = value; OnPropertyChanged("swStampaLibroUnico"); }
        }
        bool? swesclusioneggretribuiti;
        public bool? swEsclusioneGGRetribuiti
        {
            get { return swesclusioneggretribuiti; }
            set { swesclusioneggretribuiti = value; OnPropertyChanged("swEsclusioneGGRetribuiti"); }
        }
        bool? swesclusioneggfiscali;
        public bool? swEsclusioneGGFiscali
        {
            get { return swesclusioneggfiscali; }
            set { swesclusioneggfiscali = value; OnPropertyChanged("swEsclusioneGGFiscali"); }
        }
        byte tipo;
        /// <summary>
        /// Byte code, so its range is 0 to 255; which values occur is set by the data, not by this
        /// class.
        /// </summary>
        public byte Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }
        string tipoeventocollegato;
        public string TipoEventoCollegato
        {
            get { return tipoeventocollegato; }
            set { tipoeventocollegato = value; OnPropertyChanged("TipoEventoCollegato"); }
        }
        bool isselected;
        /// <summary>
        /// Read by ObservablePresenzecodiciList.ToString to decide which descriptions enter its
        /// text.
        /// </summary>
        public bool IsSelected
        {
            get { return isselected; }
            set { isselected = value; OnPropertyChanged("IsSelected"); }
        }
    }
    /// <summary>
    /// Code collection for multiple selection; its text form lists the chosen descriptions.
    /// </summary>
    public class ObservablePresenzecodiciList : ObservableCollection<Presenzecodici>
    {
        public ObservablePresenzecodiciList()
        { }
        /// <summary>
        /// Appends each selected Descrizione followed by a comma, then trims the trailing commas.
        /// Example: A selected, B not, C selected gives "A,C," in the builder and "A,C" as the
        /// result. With nothing selected, or an empty list, the result is an empty string. A
        /// selected item whose Descrizione is null appends nothing, which leaves two commas next to
        /// each other.
        /// </summary>
        public override string ToString()
        {
            var builder = new StringBuilder();
            foreach (Presenzecodici item in Items)
            {
                if (item.IsSelected)
                {
                    builder.Append(item.Descrizione);
                    builder.Append(',');
                }
            }
            return builder.ToString().TrimEnd(',');
        }
    }
    /// <summary>
    /// Cost-centre table row extended with a notifying IsSelected flag, so the table rows can be
    /// ticked in a list.
    /// </summary>
    public class CentriCosto : Libreria.GestioneTabelle.Tabelle
    {
        bool isselected;
        public bool IsSelected
        {
            get { return isselected; }
            set { isselected = value; OnPropertyChanged("IsSelected"); }
        }
    }
    /// <summary>
    /// Selectable cost-centre collection that also lets its listeners be told to reload the
    /// employee list.
    /// </summary>
    public class ObservableCentriCostoList : ObservableCollection<CentriCosto>
    {
        /// <summary>
        /// Meant for binding from the view; executing it raises CaricaListaDipendenti, and the
        /// can-execute lambda passed here returns true for any parameter.
        /// </summary>
        public DelegateCommand CaricaListaDipendentiCommand { get; private set; }
        /// <summary>
        /// Raised with this collection as sender and EventArgs.Empty; what the reload does is up to
        /// the subscribers.
        /// </summary>
        public event EventHandler CaricaListaDipendenti;
        public ObservableCentriCostoList()
        {
            CaricaListaDipendentiCommand = new DelegateCommand(o => CaricaListaCommand(), o => true);
        }
        void CaricaListaCommand()
        {
            // The null-conditional call turns raising into a no-op when nobody has subscribed.
            CaricaListaDipendenti?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>
        /// Joins the Descrizione of the selected cost centres the same way
        /// ObservablePresenzecodiciList.ToString does; for example, X and Y selected give "X,Y". It
        /// also calls CaricaListaCommand, so every formatting of the list, including one made by a
        /// binding or a debugger display, raises CaricaListaDipendenti.
        /// </summary>
        public override string ToString()
        {
            var builder = new StringBuilder();
            foreach (CentriCosto item in Items)
            {
                if (item.IsSelected)
                {
                    builder.Append(item.Descrizione);
                    builder.Append(',');
                }
            }
            // Handlers run synchronously here: after the selected descriptions are collected, but
            // before the text is returned to the caller.
            CaricaListaCommand();
            return builder.ToString().TrimEnd(',');
        }
    }
    /// <summary>
    /// One absence record for an employment relationship, checked through IDataErrorInfo for bridator
    /// required fields.
    /// </summary>
    public class Giustificativiassenze : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        /// <summary>
        /// New records start with swCancellabile set to true; it stays that way unless a caller
        /// clears it.
        /// </summary>
        public Giustificativiassenze()
        {
            swCancellabile = true;
        }
        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        int idrapportilavoro;
        public int IdRapportiLavoro
        {
            get { return idrapportilavoro; }
            set { idrapportilavoro = value; OnPropertyChanged("IdRapportiLavoro"); }
        }
        DateTime datainizio;
        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }
        DateTime datafine;
        public DateTime DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }
        int idpresenzecodici;
        /// <summary>
        /// Required field: the indexer treats zero as missing. The CodicePresenza setter also
        /// writes it, and writing it directly does not update CodicePresenza.
        /// </summary>
        public int IdPresenzeCodici
        {
            get { return idpresenzecodici; }
            set { idpresenzecodici = value; OnPropertyChanged("IdPresenzeCodici"); }
        }
        decimal? ore;
        /// <summary>
        /// Two custom attributes are attached here, each with argument 2; this class never reads
        /// them, so whatever they enforce happens in code that inspects them.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Ore
        {
            get { return ore; }
            set { ore = value; OnPropertyChanged("Ore"); }
        }
        int? idcedolinieventi;
        /// <summary>
        /// Null when the absence has no payroll event attached.
        /// </summary>
        public int? IdCedoliniEventi
        {
            get { return idcedolinieventi; }
            set { idcedolinieventi = value; OnPropertyChanged("IdCedoliniEventi"); }
        }
        /// <summary>
        /// Plain auto-property without notification and outside the validation below; a bound view
        /// does not refresh when it changes.
        /// </summary>
        public int Giorni { get; set; }
        #region Gestione Errori Interfaccia IDataErrorInfo
        /// <summary>
        /// The whole-object error is always null, so only the per-field messages from the indexer
        /// are ever reported.
        /// </summary>
        public string Error { get { return null; } }
        /// <summary>
        /// Called by a binding for each validated property. It checks all four required fields
        /// every time and sets IsValid from all of them, but returns a message only for the column
        /// asked about. Example: IdRapportiLavoro 0, dates set, IdPresenzeCodici 5. Asked for
        /// "DataInizio", it returns null yet leaves IsValid false; asked for "IdRapportiLavoro", it
        /// returns "Campo obbligatorio". Any other column name always gets null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Resetting to true first lets a record corrected since the last call become valid
                // again; any failing check below sets it back to false.
                IsValid = true;
                string campoObbligatorio = "Campo obbligatorio";
                string result = null;
                if (IdRapportiLavoro == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdRapportiLavoro)) result = campoObbligatorio;
                }
                // DateTime.MinValue is the default of an unassigned DateTime, so here it stands
                // for a missing date.
                if (DataInizio == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataInizio)) result = campoObbligatorio;
                }
                if (DataFine == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataFine)) result = campoObbligatorio;
                }
                if (IdPresenzeCodici == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdPresenzeCodici)) result = campoObbligatorio;
                }
                return result;
            }
        }
        #endregion
        Presenzecodici codicepresenza;
        /// <summary>
        /// Setting the code also copies its Id into IdPresenzeCodici, or 0 when null, so the
        /// validator sees a chosen code as present. IdPresenzeCodici raises its own notification
        /// before CodicePresenza does.
        /// </summary>
        public Presenzecodici CodicePresenza
        {
            get { return codicepresenza; }
            set { codicepresenza = value; if (value == null) IdPresenzeCodici = 0; else IdPresenzeCodici = codicepresenza.Id; OnPropertyChanged("CodicePresenza"); }
        }
        string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }
        }
        Anagrafica anagrafica;
        public Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set { anagrafica = value; OnPropertyChanged("Anagrafica"); }
        }
        bool swcancellabile;
        public bool swCancellabile
        {
            get { return swcancellabile; }
            set { swcancellabile = value; OnPropertyChanged("swCancellabile"); }
        }
        string codicefiscalefamiliare104;
        public string CodiceFiscalefamiliare104
        {
            get { return codicefiscalefamiliare104; }
            set { codicefiscalefamiliare104 = value; OnPropertyChanged("CodiceFiscalefamiliare104"); }
        }
    }
    /// <summary>
    /// Payroll event linked to an absence through Giustificativiassenze.IdCedoliniEventi, with bridator
    /// allowance details.
    /// </summary>
    public class Cedolinieventi : ZENRELORModel
    {
        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        int idrapportolavoro;
        public int IdRapportoLavoro
        {
            get { return idrapportolavoro; }
            set { idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); }
        }
        string tipo;
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }
        DateTime datainizio;
        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }
        DateTime? datafine;
        /// <summary>
        /// Nullable here, while Giustificativiassenze.DataFine is not, so an event can exist
        /// without an end date.
        /// </summary>
        public DateTime? DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }
        int? giorniprecedenti;
        public int? GiorniPrecedenti
        {
            get { return giorniprecedenti; }
            set { giorniprecedenti = value; OnPropertyChanged("GiorniPrecedenti"); }
        }
        DateTime? dataparto;
        public DateTime? DataParto
        {
            get { return dataparto; }
            set { dataparto = value; OnPropertyChanged("DataParto"); }
        }
        string sottotipo;
        public string SottoTipo
        {
            get { return sottotipo; }
            set { sottotipo = value; OnPropertyChanged("SottoTipo"); }
        }
        bool swanticipato;
        public bool swAnticipato
        {
            get { return swanticipato; }
            set { swanticipato = value; OnPropertyChanged("swAnticipato"); }
        }
        decimal? imponibileindennita;
        /// <summary>
        /// The amounts and day counts named Indennita are all nullable, so null (not filled) and
        /// zero are different values.
        /// </summary>
        public decimal? ImponibileIndennita
        {
            get { return imponibileindennita; }
            set { imponibileindennita = value; OnPropertyChanged("ImponibileIndennita"); }
        }
        decimal? rateiindennita;
        public decimal? RateiIndennita
        {
            get { return rateiindennita; }
            set { rateiindennita = value; OnPropertyChanged("RateiIndennita"); }
        }
        string tiporetribuzionemalattia;
        public string TipoRetribuzioneMalattia
        {
            get { return tiporetribuzionemalattia; }
            set { tiporetribuzionemalattia = value; OnPropertyChanged("TipoRetribuzioneMalattia"); }
        }
        int? meseriferimentoindennita;
        public int? MeseRiferimentoIndennita
        {
            get { return meseriferimentoindennita; }
            set { meseriferimentoindennita = value; OnPropertyChanged("MeseRiferimentoIndennita"); }
        }
        int? giornilavoratiindennita;
        public int? GiorniLavoratiIndennita
        {
            get { return giornilavoratiindennita; }
            set { giornilavoratiindennita = value; OnPropertyChanged("GiorniLavoratiIndennita"); }
        }
        int? festivitaindennita;
        public int? FestivitaIndennita
        {
            get { return festivitaindennita; }
            set { festivitaindennita = value; OnPropertyChanged("FestivitaIndennita"); }
        }
        int? giorniferieindennita;
        public int? GiorniFerieIndennita
        {
            get { return giorniferieindennita; }
            set { giorniferieindennita = value; OnPropertyChanged("GiorniFerieIndennita"); }
        }
        int? giornipermessiindennita;
        public int? GiorniPermessiIndennita
        {
            get { return giornipermessiindennita; }
            set { giornipermessiindennita = value; OnPropertyChanged("GiorniPermessiIndennita"); }
        }
        int? altrigiorniindennita;
        public int? AltriGiorniIndennita
        {
            get { return altrigiorniindennita; }
            set { altrigiorniindennita = value; OnPropertyChanged("AltriGiorniIndennita"); }
        }
        decimal? altricompensiindennita;
        public decimal? AltriCompensiIndennita
        {
            get { return altricompensiindennita; }
            set { altricompensiindennita = value; OnPropertyChanged("AltriCompensiIndennita"); }
        }
        decimal? oreindennita;
        public decimal? OreIndennita
        {
            get { return oreindennita; }
            set { oreindennita = value; OnPropertyChanged("OreIndennita"); }
        }
        bool? swnonretribuito;
        /// <summary>
        /// Nullable flag that can be true, false or unset, unlike the plain bool swAnticipato
        /// above.
        /// </summary>
        public bool? swNonRetribuito
        {
            get { return swnonretribuito; }
            set { swnonretribuito = value; OnPropertyChanged("swNonRetribuito"); }
        }
        decimal? feriepermessiindennita;
        public decimal? FeriePermessiIndennita
        {
            get { return feriepermessiindennita; }
            set { feriepermessiindennita = value; OnPropertyChanged("FeriePermessiIndennita"); }
        }
    }

}
