/*
 * Drives the departures screen. The constructor loads structures and customers from
 * ElencoPartitiProvider, fills the fixed report-type and sort-order lists, and sets the date to
 * DataLavoro from VarieHotel.GetObviTix. Stampa switches on TipoStampa.Id to one of four private
 * builders. Each builder queries the provider with the current filters and hands the rows,
 * ParametriReport values and an .rdlc layout name to an ElsatixRepo, which it shows or, for
 * departures, may print directly. Setters raise change notifications, so the bound control also
 * sees values the model changes itself, such as swEscludiPartiti.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using ElencoPartiti.DataAccess;
using ElencoPartiti.Model;
using LibreriaHotel;
using Libreria;
using Main;

namespace ElencoPartiti.VVModel;

public class ElencoPartitiVVM : ZENRELORModel
{
    #region Campi
    /// <summary>
    /// The source for the structure and customer lists and for every report query below.
    /// </summary>
    private readonly ElencoPartitiProvider provider;

    private Strutturericettive _StrutturaFiltro;
    private ObservableCollection<Strutturericettive> _ListaStrutture;

    private DateTime _DataFiltro;
    /// <summary>
    /// Not set by the constructor, so it holds DateTime.MinValue until the view writes it or the
    /// control pulls it up to DataFiltro.
    /// </summary>
    private DateTime _DataFineFiltro;
    bool _swescludipartiti;

    ObservableCollection<Libreria.GestioneTabelle.Tabelle> _tipistampe;
    Libreria.GestioneTabelle.Tabelle _tipostampa;
    ObservableCollection<Libreria.GestioneTabelle.Tabelle> _tipiordine;
    Libreria.GestioneTabelle.Tabelle _tipoordine;
    ObservableCollection<Clifor> _listaclifor;
    Clifor _cliforfiltro;
    /// <summary>
    /// Starts at zero and is forwarded to GetPartenze and GetPartiti.
    /// </summary>
    int _raggruppamento;

    #endregion

    #region Proprietà
    public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

    public Strutturericettive StrutturaFiltro { get => _StrutturaFiltro; set { _StrutturaFiltro = value; OnPropertyChanged(nameof(StrutturaFiltro)); } }

    public ObservableCollection<Strutturericettive> ListaStrutture { get => _ListaStrutture; set { _ListaStrutture = value; OnPropertyChanged(nameof(ListaStrutture)); } }

    public DateTime DataFiltro { get => _DataFiltro; set { _DataFiltro = value; OnPropertyChanged(nameof(DataFiltro)); } }

    public DateTime DataFineFiltro { get => _DataFineFiltro; set { _DataFineFiltro = value; OnPropertyChanged(nameof(DataFineFiltro)); } }

    public bool swEscludiPartiti { get => _swescludipartiti; set { _swescludipartiti = value; OnPropertyChanged(nameof(swEscludiPartiti)); } }

    /// <summary>
    /// Visible only for type 1 (Ospiti in partenza). It returns Hidden rather than Collapsed, so
    /// the element keeps its layout space. The value is computed, which is why the TipoStampa
    /// setter raises its change.
    /// </summary>
    public Visibility EsclPartitiVisible
    {
        get
        {
            if (TipoStampa == null) return Visibility.Hidden;
            switch (TipoStampa.Id)
            {
                case 1: return Visibility.Visible;
            }
            return Visibility.Hidden;
        }
    }
    /// <summary>
    /// Follows the same rule as EsclPartitiVisible: only type 1 shows the element.
    /// </summary>
    public Visibility EsclOrdine
    {
        get
        {
            if (TipoStampa == null) return Visibility.Hidden;
            switch (TipoStampa.Id)
            {
                case 1: return Visibility.Visible;
            }
            return Visibility.Hidden;
        }
    }
    bool swtipistampe = true;
    public bool swTipiStampe
    {
        get => swtipistampe; set
        {
            swtipistampe = value; OnPropertyChanged(nameof(swTipiStampe));
        }
    }

    public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiStampe { get => _tipistampe; set { _tipistampe = value; OnPropertyChanged(nameof(TipiStampe)); } }

    /// <summary>
    /// Also raises EsclPartitiVisible and EsclOrdine, whose values are derived from this one;
    /// without those calls the bound visibilities would stay stale after a type change.
    /// </summary>
    public Libreria.GestioneTabelle.Tabelle TipoStampa { get => _tipostampa; set { _tipostampa = value; OnPropertyChanged(nameof(TipoStampa)); OnPropertyChanged(nameof(EsclPartitiVisible)); OnPropertyChanged(nameof(EsclOrdine)); } }

    public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiOrdine { get => _tipiordine; set { _tipiordine = value; OnPropertyChanged(nameof(TipiOrdine)); } }

    public Libreria.GestioneTabelle.Tabelle TipoOrdine { get => _tipoordine; set { _tipoordine = value; OnPropertyChanged(nameof(TipoOrdine)); } }

    public ObservableCollection<Clifor> ListaClifor { get => _listaclifor; set { _listaclifor = value; OnPropertyChanged(nameof(ListaClifor)); } }
    public Clifor CliforFiltro { get => _cliforfiltro; set { _cliforfiltro = value; OnPropertyChanged(nameof(CliforFiltro)); } }
    public int Raggruppamento { get => _raggruppamento; set { _raggruppamento = value; OnPropertyChanged(nameof(Raggruppamento)); } }



    #endregion
    public ElencoPartitiVVM(ElencoPartitiProvider provider)
    {
        this.provider = provider;
        // DataLavoro from this object is both the default date and the lower bound that Stampa
        // checks for type 1.
        DatiGeneraliHotel = VarieHotel.GetObviTix();

        DataFiltro = DatiGeneraliHotel.DataLavoro;
        ListaStrutture = this.provider.CaricaStrutture();
        // The TUTTE entry (Id 0) is offered only when there are at least two structures, and it is
        // added at the end, so the First() below still picks a real structure. The provider must
        // return at least one structure, or First throws.
        if (ListaStrutture.Count() > 1) ListaStrutture.Add(new Strutturericettive { Id = 0, Descrizione = "TUTTE" });
        StrutturaFiltro = ListaStrutture.First();
        // Prefers the globally current structure when its id is set and present in the list;
        // otherwise the first structure stays selected.
        if (!InfoGlobali.IdStrutturaRicettivaCorrente.IsNullOrZero() && ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null) StrutturaFiltro = ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);

        // These ids drive the switch in Stampa, the two visibility properties and the control's
        // date-range toggle for Id 0, so renumbering them means updating all of those.
        TipiStampe = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
        TipiStampe.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 0, Descrizione = "Elenco partiti" });
        TipiStampe.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 1, Descrizione = "Ospiti in partenza" });
        TipiStampe.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 2, Descrizione = "Partiti con addebiti" });
        TipiStampe.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 3, Descrizione = "Trasferimento voli" });
        TipiStampe.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 4, Descrizione = "Ospiti in partenza facchinaggio" });
        // Defaults to departures (Id 1), the only type for which the extra filters are visible.
        TipoStampa = TipiStampe.First(x => x.Id == 1);

        // Only GetPartenze receives TipoOrdine.Id; the other builders ignore it.
        TipiOrdine = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
        TipiOrdine.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 0, Descrizione = "Ora partenza" });
        TipiOrdine.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 1, Descrizione = "Camera" });
        TipiOrdine.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 2, Descrizione = "Alfabetico" });
        TipiOrdine.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 3, Descrizione = "Data arrivo" });
        TipoOrdine = TipiOrdine.First(x => x.Id == 0);

        // CliforFiltro stays null until the user picks a customer and is passed as is to every
        // report query.
        ListaClifor = this.provider.GetClifor();
    }

    /// <summary>
    /// With an empty printer name, stampapartenze ignores the copies and preview arguments and
    /// shows the dialog.
    /// </summary>
    public void Stampa()
    {
        Stampa("", 0, false);
    }
    public void Stampa(string nomestampante, Int16 numerocopie, bool swanteprima)
    {
        // Only type 1 is rejected for a date before the working date; type 4 shares the builder
        // but skips this check. Ids outside 0-4 fall through the switch and do nothing.
        if (TipoStampa.Id == 1 && DataFiltro < DatiGeneraliHotel.DataLavoro) { MessageBox.Show("Data errata per il tipo di stampa", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error); return; }
        switch (TipoStampa.Id)
        {
            case 0: stampapartiti(); break;
            case 1:
            case 4: stampapartenze(nomestampante, numerocopie, swanteprima); break;
            case 2: stampaaddebiti(); break;
            case 3: stampavoli(); break;
        }
    }
    private void stampapartenze(string nomestampante, Int16 numerocopie, bool swanteprima)
    {
        // Excluding departed guests applies only on the working date; the setter notifies, so the
        // bound view sees the flag cleared as well.
        if (DataFiltro != DatiGeneraliHotel.DataLavoro) swEscludiPartiti = false;

        var dati = provider.GetPartenze(StrutturaFiltro.Id, DataFiltro, swEscludiPartiti, TipoOrdine.Id, CliforFiltro, Raggruppamento);
        // Counts rooms over rows ordered by IdCamera. A new IdCamera, or any row with IdCamera 0,
        // adds its Quantita, or 1 when Quantita is 0. Example: rows (0,Q1), (5,Q0), (5,Q0), (7,Q2)
        // give 1+1+2 = 4, because the second row for id 5 is skipped.
        int camere = 0;
        string unacamera = string.Empty;
        int idcameraprecedente = 0;
        foreach (var item in dati.OrderBy(x => x.IdCamera).ThenBy(y => y.Camera))
        {
            if (item.IdCamera != idcameraprecedente || item.IdCamera == 0)
            {
                camere += item.Quantita;
                if (item.Quantita == 0) camere++;
                unacamera = item.Camera;
                idcameraprecedente = item.IdCamera;
            }
        }
        int partenti = dati.Select(x => x.Partenti).Sum();
        var pars = new List<ParametriReport>();
        pars.Add(new ParametriReport() { Nome = "Data", Valore = DataFiltro.ToString("dd/MM/yyyy") });
        // Produces one header row per booking: descriptive fields come from the group's first row,
        // while Partenti and Camere are summed across all its rows.
        var datipartenze = new ObservableCollection<DatoPartenze>(dati.GroupBy(datip => new { datip.IdPrenotazione }).Select(raggruppati => new DatoPartenze
        {
            IdPrenotazione = raggruppati.Key.IdPrenotazione,
            ProgressivoPrenotazione = raggruppati.First().ProgressivoPrenotazione,
            PackageNumber = raggruppati.First().PackageNumber,
            Voucher = raggruppati.First().Voucher,
            Ospite = raggruppati.First().Ospite,
            ResidenzaOspite = raggruppati.First().ResidenzaOspite,
            DataArrivo = raggruppati.First().DataArrivo,
            DataPartenza = raggruppati.First().DataPartenza,
            OraPartenza = raggruppati.First().OraPartenza,
            OraPartenzaStampa = raggruppati.First().OraPartenzaStampa,
            Volo = raggruppati.First().Volo,
            Agenzia = raggruppati.First().Agenzia,
            Partenti = raggruppati.Sum(x => x.Partenti),
            Camere = raggruppati.Sum(x => x.Camere),
            IdStruttura = raggruppati.First().IdStruttura,
            DescrizioneStruttura = raggruppati.First().DescrizioneStruttura
        })
        );
        // Creates one detail row per provider row as new objects, so the merge below flags and
        // changes these copies, not the rows in dati.
        var dettaglio = new ObservableCollection<DettaglioPartenze>(dati.Select(datif => new DettaglioPartenze
        {
            IdPrenotazione = datif.IdPrenotazione,
            Camera = datif.Camera,
            Quantita = datif.Quantita,
            Ospiti = datif.Ospiti
        }
           ));

        var dettaglio2 = new ObservableCollection<DettaglioPartenze>();
        foreach (var item in dettaglio)
        {
            DettaglioPartenze? attuale = null;
            // With no room name the match falls back to the booking's first row, whatever its
            // room, so roomless rows fold into that row.
            if (!string.IsNullOrEmpty(item.Camera)) attuale = dettaglio.FirstOrDefault(x => x.IdPrenotazione == item.IdPrenotazione && x.Camera == item.Camera);
            else attuale = dettaglio.FirstOrDefault(x => x.IdPrenotazione == item.IdPrenotazione);
            // attuale is never null here, because item itself is in dettaglio and matches bridator own
            // condition, so dettaglio2 stays empty.
            if (attuale == null)
            {
                attuale = new DettaglioPartenze();
                attuale.IdPrenotazione = item.IdPrenotazione;
                attuale.Camera = item.Camera;
                attuale.Quantita = item.Quantita;
                dettaglio2.Add(attuale);
            }
            // For the first matching row nothing is added; each later duplicate adds bridator Ospiti to
            // that row.
            if (attuale != item)
            {
                attuale.Ospiti += item.Ospiti;
                item.swdacanc = true;
            }
        }

        pars.Add(new ParametriReport() { Nome = "TotaleCamere", Valore = camere.ToString() });
        // Removes the flagged duplicates, keeping the first row of each booking and room with the
        // merged Ospiti.
        dettaglio = new ObservableCollection<DettaglioPartenze>(dettaglio.Where(x => !x.swdacanc));
        // Header rows come first, then detail rows; both go to ElsatixRepo in this order together
        // with parsall.
        var datiall = new ObservableCollection<object> { datipartenze, dettaglio };
        var parsall = new ObservableCollection<object>();
        ElsatixRepo? repo = null;

        // Only types 1 and 4 reach this method, so the else branch is always type 4, with its own
        // layout and parsall name.
        if (TipoStampa.Id == 1)
        {
            parsall.Add("PartitiRisorse");
            // This licence code uses bridator own layout for the departures report.
            if (InfoGlobali.LicenzaUso != "787") repo = new ElsatixRepo("ElencoPartiti", datiall, "ElencoPartenze.rdlc", pars, true, parsall);
            else repo = new ElsatixRepo("ElencoPartiti", datiall, "ElencoPartenzeCorallo.rdlc", pars, true, parsall);
        }
        else
        {
            parsall.Add("PartitiFacchinaggioRisorse");
            repo = new ElsatixRepo("ElencoPartiti", datiall, "ElencoPartenzeFacchinaggio.rdlc", pars, true, parsall);
        }
        // A printer name allows direct printing of numerocopie copies unless a preview is
        // requested; with no name the dialog is always shown.
        if (!string.IsNullOrEmpty(nomestampante))
        {
            if (swanteprima)
            {
                repo.ShowDialog();
            }
            else
            {
                repo.NomeStampante = nomestampante;
                repo.NumeroCopie = numerocopie;
                repo.StampaDiretta(false);

            }
        }
        else
        {
            repo.ShowDialog();
        }


    }
    private void stampapartiti()
    {
        // DataFineFiltro is used as given; it is pulled up to DataFiltro only in the control, when
        // type 0 is selected.
        var dati = provider.GetPartiti(StrutturaFiltro.Id, DataFiltro, CliforFiltro, DataFineFiltro, Raggruppamento);
        var pars = new List<ParametriReport>();
        pars.Add(new ParametriReport() { Nome = "Struttura", Valore = StrutturaFiltro.Descrizione });
        pars.Add(new ParametriReport() { Nome = "Intestazione", Valore = $"Elenco partiti dal {DataFiltro.ToString("dd/MM/yyyy")} al {DataFineFiltro.ToString("dd/MM/yyyy")}" });
        var repo = new ElsatixRepo("ElencoPartiti", dati, "ElencoPartiti.rdlc", pars);
        repo.ShowDialog();

    }
    private void stampaaddebiti()
    {
        var addconti = new ObservableCollection<DatoAddebitiConti>();
        // addconti is passed by ref, so it is read only after the call, which may fill or replace
        // it. It becomes the second data set, named ElencoAddebitiConti in parsall.
        var datiaddebiti = provider.GetAddebiti(StrutturaFiltro.Id, DataFiltro, CliforFiltro, ref addconti);
        var pars = new List<ParametriReport>();
        pars.Add(new ParametriReport() { Nome = "Struttura", Valore = StrutturaFiltro.Descrizione });
        pars.Add(new ParametriReport() { Nome = "Data", Valore = DataFiltro.ToString("dd/MM/yyyy") });
        var datiall = new ObservableCollection<object>();
        datiall.Add(datiaddebiti);
        datiall.Add(addconti);
        var parsall = new ObservableCollection<object>();
        parsall.Add("ElencoAddebitiConti");
        var repo = new ElsatixRepo("ElencoPartiti", datiall, "ElencoAddebiti.rdlc", pars, true, parsall);
        repo.ShowDialog();
    }
    private void stampavoli()
    {
        if (DataFiltro != DatiGeneraliHotel.DataLavoro) swEscludiPartiti = false;
        // Sorting by start time, flight code, Ordine and room keeps each flight's rows together,
        // which the row/column layout below depends on.
        var dati1 = provider.GetPartenzeVoli(StrutturaFiltro.Id, DataFiltro, CliforFiltro).OrderBy(x => x.OraInizio).ThenBy(x => x.Codice).ThenBy(x => x.Ordine).ThenBy(x => x.Camera);
        var dati = new ObservableCollection<DatoVoli>(dati1);
        var prontostampa = new ObservableCollection<DatoVoli>();
        int riga = 0;
        int colonna = 0;
        string unovolo = string.Empty;
        string unorario = string.Empty;
        // Lays rooms out as a grid: each flight starts a new row and its rooms fill columns 1-15.
        // The trackers start empty, so the first flight normally lands on row 1.
        foreach (var item in dati)
        {
            var itemrec = new DatoVoli();
            itemrec.Camera = item.Camera;
            itemrec.NumeroOspiti = item.NumeroOspiti;
            itemrec.Colore = item.Colore;
            // A change of code or start time opens a new row; only that first cell carries the
            // flight's code and times, and the other cells leave them unset.
            if (item.Codice != unovolo || item.OraInizio != unorario)
            {
                unovolo = item.Codice;
                unorario = item.OraInizio;
                riga++;
                colonna = 0;
                itemrec.Codice = item.Codice;
                itemrec.OraInizio = item.OraInizio;
                itemrec.OraFine = item.OraFine;
            }
            colonna++;
            // A sixteenth room wraps to column 1 of the next row. Example: a 17-room flight
            // starting on row 1 fills 15 cells there, puts the last two on row 2, and the next
            // flight begins on row 3.
            if (colonna > 15)
            {
                riga++;
                colonna = 1;
            }
            itemrec.Riga = riga;
            itemrec.Colonna = colonna;
            prontostampa.Add(itemrec);
        }
        var pars = new List<ParametriReport>();
        pars.Add(new ParametriReport() { Nome = "Data", Valore = DataFiltro.ToString("dd/MM/yyyy") });
        var repo = new ElsatixRepo("ElencoPartiti", prontostampa, "ElencoPartenzeVoli.rdlc", pars);
        repo.ShowDialog();
    }

}
