/*
 * View-model for the employee statistic page. It loads companies and cost centres through the
 * provider and holds the filter object GPStatisticaDipendentiCorrente. Assigning AziendaCorrente
 * copies the company into the filter and reloads that month's employees. The constructor creates
 * the filter before anything can set AziendaCorrente, because the setter writes into it. The print
 * command starts an STA thread that validates the filter, asks the provider for report rows,
 * groups them by cost centre or into one group, and opens the report window.
 */
using Controlli.Command;
using GestioneAnagrafica;
using GPStatisticaDipendenti.DataAccess;
using GPStatisticaDipendenti.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.Win32;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Printing;
using System.Windows;

namespace GPStatisticaDipendenti.VVModel
{
  public class GPStatisticaDipendentiVVM : ZENRELORModel
  {
    #region Variabili/ Proprietà

    private GPStatisticaDipendentiProvider provider;

    public DelegateCommand ChiudiCommand { get; private set; }
    public DelegateCommand StampaCommand { get; private set; }

    private int mesecorrente;
    public int MeseCorrente
    {
      get { return mesecorrente; }
      set
      {
        mesecorrente = value;
        OnPropertyChanged("MeseCorrente");
      }
    }

    private int annocorrente;
    public int AnnoCorrente
    {
      get { return annocorrente; }
      set
      {
        annocorrente = value;
        OnPropertyChanged("AnnoCorrente");
      }
    }

    private Aziende aziendacorrente;
    public Aziende AziendaCorrente
    {
      get { return aziendacorrente; }
      // Writes into GPStatisticaDipendentiCorrente, so an assignment before that object exists
      // would throw NullReferenceException. The employee reload runs on every assignment,
      // including a null one.
      set
      {
        aziendacorrente = value;
        OnPropertyChanged("AziendaCorrente");
        GPStatisticaDipendentiCorrente.Azienda = value;
        CaricaDipendenti();
      }
    }

    private ObservableCollection<Aziende> laziende;
    public ObservableCollection<Aziende> LAziende
    {
      get { return laziende; }
      set
      {
        laziende = value;
        OnPropertyChanged("LAziende");
      }
    }

    private ObservableCollection<Dipendenti> listadipendenti;
    public ObservableCollection<Dipendenti> ListaDipendenti
    {
      get { return listadipendenti; }
      set
      {
        listadipendenti = value;
        OnPropertyChanged("ListaDipendenti");
      }
    }

    private ObservableCollection<Tabelle> listacentricosto;
    public ObservableCollection<Tabelle> ListaCentriCosto
    {
      get { return listacentricosto; }
      set
      {
        listacentricosto = value;
        OnPropertyChanged("ListaCentriCosto");
      }
    }

    private GPStatisticaDipendenti.Model.GPStatisticaDipendenti gpstatisticadipendenticorrente;
    public GPStatisticaDipendenti.Model.GPStatisticaDipendenti GPStatisticaDipendentiCorrente
    {
      get { return gpstatisticadipendenticorrente; }
      set
      {
        gpstatisticadipendenticorrente = value;
        OnPropertyChanged("GPStatisticaDipendentiCorrente");
      }
    }

    private string rigastato;
    public string RigaStato
    {
      get { return rigastato; }
      set
      {
        rigastato = value;
        OnPropertyChanged("RigaStato");
      }
    }

    #endregion

    #region Costruttore

    public GPStatisticaDipendentiVVM(GPStatisticaDipendentiProvider provider)
    {
      this.provider = provider;

      // The month and year give both the default date range and the month used by
      // CaricaDipendenti.
      InfoGlobali.MeseAnnoCorrente(out int mese, out int anno, true);
      MeseCorrente = mese;
      AnnoCorrente = anno;

      LAziende = this.provider.CaricaAziende();

      GPStatisticaDipendentiCorrente = new GPStatisticaDipendenti.Model.GPStatisticaDipendenti();
      // AziendaCorrente is still null here. The company reaches the filter later, through the
      // AziendaCorrente setter.
      GPStatisticaDipendentiCorrente.Azienda = AziendaCorrente;
      GPStatisticaDipendentiCorrente.swOrdineDipendenti = true;
      GPStatisticaDipendentiCorrente.DallaData = new DateTime(AnnoCorrente, MeseCorrente, 1);
      // For month 4, DallaData is day 1 of month 4; AddMonths(1) gives day 1 of month 5, and
      // AddDays(-1) gives day 30 of month 4. The range therefore always covers the whole month.
      GPStatisticaDipendentiCorrente.AllaData = GPStatisticaDipendentiCorrente.DallaData.AddMonths(1).AddDays(-1);

      // When LicenzaUso equals "21", the default is yesterday only, from 05:00 to 23:59:59,
      // grouped per cost centre. Without this branch DallOra and AllOra keep their zero default.
      if (InfoGlobali.LicenzaUso == "21")
      {
        // Building the date from year, month and day drops the time part, so it compares equal to
        // AllaData in the same-day check.
        GPStatisticaDipendentiCorrente.DallaData = new DateTime(DateTime.Now.Year, DateTime.Now.Month,
            DateTime.Now.Day).AddDays(-1);
        GPStatisticaDipendentiCorrente.AllaData = GPStatisticaDipendentiCorrente.DallaData;

        GPStatisticaDipendentiCorrente.DallOra = new TimeSpan(5, 0, 0);
        GPStatisticaDipendentiCorrente.AllOra = new TimeSpan(23, 59, 59);
        GPStatisticaDipendentiCorrente.swCentriCostoTutti = true;
      }

      ListaCentriCosto = this.provider.CaricaCentriCosto();

      // Both commands can always execute.
      ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
      StampaCommand = new DelegateCommand(o => Stampa(), o => true);
    }

    #endregion

    #region Metodi

    /// <summary>
    /// Opens the company search dialog. A null result (no choice) leaves everything unchanged. Only
    /// the global id and name are updated, not AziendaCorrente or the employee list.
    /// </summary>
    public void RicercaAziende()
    {
      WPFRicercaAzienda wPFRicercaAzienda = new WPFRicercaAzienda();
      GestioneAnagrafica.Model.Aziende azienda = wPFRicercaAzienda.ShowDialog();
      if (azienda is null) return;

      InfoGlobali.IdAziendaCorrente = (short)azienda.Id;
      InfoGlobali.AziendaCorrente = azienda.RagionprineVane;

    }

    public void CaricaAzienda(short idAzienda)
    {
      // FirstOrDefault yields null when the id is not in LAziende. The setter still runs, copies
      // null into the filter, and CaricaDipendenti returns early.
      AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
    }

    private void CaricaDipendenti()
    {
      // Skips loading when no company is set or its id is zero.
      if (AziendaCorrente is null || AziendaCorrente.Id == 0) return;

      // The range comes from MeseCorrente and AnnoCorrente, not from the filter's dates, so
      // editing DallaData or AllaData does not reload employees.
      InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime dalladata, out DateTime alladata);
      ListaDipendenti = provider.CaricaDipendenti(AziendaCorrente.Id, dalladata, alladata);
    }

    private void Stampa()
    {
      // The report runs on bridator own STA thread because the report window is a WPF window and needs
      // a single-threaded apartment.
      System.Threading.Thread t = new System.Threading.Thread(delegate ()
      {
        CaricaStampaGPStatisticaPresenze();
      });
      // The apartment state must be set before Start. The thread is not joined, so Stampa returns
      // immediately.
      t.SetApartmentState(System.Threading.ApartmentState.STA);
      t.Start();
    }

    /// <summary>
    /// Validates the filter, builds the two header parameters, fetches the rows and opens the
    /// report. Each failed check shows a message and returns before any data is loaded.
    /// </summary>
    private void CaricaStampaGPStatisticaPresenze()
    {
      // DateTime comparison includes the time part; the defaults carry none.
      if (GPStatisticaDipendentiCorrente.DallaData > GPStatisticaDipendentiCorrente.AllaData)
      {
        MessageBox.Show("Attenzione verificare le date.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
        return;
      }

      if (GPStatisticaDipendentiCorrente.DallOra.IsNullOrZero() || GPStatisticaDipendentiCorrente.AllOra.IsNullOrZero())
      {
        MessageBox.Show("Attenzione verificare l'ora.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
        return;
      }

      // On a single day the start may not be after the end. Across several days any pair passes,
      // for example 22:00 on the first day to 06:00 on the last.
      if (GPStatisticaDipendentiCorrente.DallaData == GPStatisticaDipendentiCorrente.AllaData &&
         GPStatisticaDipendentiCorrente.DallOra > GPStatisticaDipendentiCorrente.AllOra)
      {
        MessageBox.Show("Attenzione verificare l'ora.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
        return;
      }

      GPStatisticaDipendentiCorrente.RigaStato = "Carico dati";

      List<Main.ParametriReport> listaparametri = new List<Main.ParametriReport>();
      Main.ParametriReport parametro = new Main.ParametriReport();
      parametro.Nome = "Intestazione";
      // Times print as hours:minutes. ToShortDateString follows the current culture.
      parametro.Valore = "Statistica dipendenti dalle ore " + GPStatisticaDipendentiCorrente.DallOra.ToString(@"hh\:mm") + " del " + GPStatisticaDipendentiCorrente.DallaData.ToShortDateString()
        + " alle ore " + GPStatisticaDipendentiCorrente.AllOra.ToString(@"hh\:mm") + " del " + GPStatisticaDipendentiCorrente.AllaData.ToShortDateString();
      listaparametri.Add(parametro);

      parametro = new Main.ParametriReport();
      parametro.Nome = "Intestazione1";
      // Requires the filter's Azienda to be set through AziendaCorrente; with it null, reading
      // RagionprineVane throws.
      parametro.Valore = "Azienda " + GPStatisticaDipendentiCorrente.Azienda.RagionprineVane;
      listaparametri.Add(parametro);

      ObservableCollection<GPStatisticaDipendentiStampa> ListaGPStatisticaDipendentiStampa =
          provider.GPStatisticaDipendentiStampa(GPStatisticaDipendentiCorrente);

      GPStatisticaDipendentiCorrente.RigaStato = string.Empty;

      // Counts distinct employee name strings across all rows. This count becomes the total of the
      // single TUTTI group.
      int TotaliDipendenti = ListaGPStatisticaDipendentiStampa.Select(z => z.Dipendente).Distinct().Count();
      listaparametri.Add(parametro);

      if (GPStatisticaDipendentiCorrente.swCentriCostoTutti)
      {
        // A null cost centre is kept as bridator own group; bridator description lookup then finds no match
        // and stays null.
        List<int?> listacentricosto = ListaGPStatisticaDipendentiStampa.Select(z => z.IdCentroCosto).Distinct()
            .ToList();

        ObservableCollection<GPStatisticaDipendentiStampa> listagpstatisticadipendentistampa
            = new ObservableCollection<GPStatisticaDipendentiStampa>();
        // Rows are re-added group by group. Groups follow the order in which each cost-centre id
        // first appears, and rows keep their order within a group: ids 3, 1, 3 print as 3, 3, 1.
        foreach (int? idcentrocosto in listacentricosto)
        {
          foreach (GPStatisticaDipendentiStampa elemento in ListaGPStatisticaDipendentiStampa
                 .Where(z => z.IdCentroCosto == idcentrocosto))
          {
            elemento.DescrizioneCentroCosto = ListaCentriCosto.FirstOrDefault(z => z.Id == idcentrocosto)?.Descrizione;
            // Each row gets the number of distinct employees in bridator own cost centre, which the
            // report can show per group.
            elemento.TotaliCentroCosto = ListaGPStatisticaDipendentiStampa.Where(z => z.IdCentroCosto == idcentrocosto)
                .Select(z => z.Dipendente).Distinct().Count();
            listagpstatisticadipendentistampa.Add(elemento);
          }
        }

        // Passes the regrouped list rather than the provider's list.
        Main.ElsatixRepo elsatixRepo = new Main.ElsatixRepo("GPStatisticaDipendenti", listagpstatisticadipendentistampa, "GPStatisticaDipendentiStampa.rdlc",
          listaparametri);
        // ShowDialog blocks this worker thread until the report window closes.
        elsatixRepo.ShowDialog();
      }
      else
      {
        // Overwrites the provider's rows in place. Every row gets IdCentroCosto 1, the label TUTTI
        // and the overall count, so 3 employees across 10 rows give 3 on each row.
        foreach (GPStatisticaDipendentiStampa elemento in ListaGPStatisticaDipendentiStampa)
        {
          elemento.IdCentroCosto = 1;
          elemento.DescrizioneCentroCosto = "TUTTI";
          elemento.TotaliCentroCosto = TotaliDipendenti;
        }

        Main.ElsatixRepo elsatixRepo = new Main.ElsatixRepo("GPStatisticaDipendenti", ListaGPStatisticaDipendentiStampa, "GPStatisticaDipendentiStampa.rdlc",
          listaparametri);
        elsatixRepo.ShowDialog();
      }
    }

    /// <summary>
    /// Closes the page by the same name Page1 uses when no company is found.
    /// </summary>
    private void ChiudiPage()
    {
      InfoGlobali.ChiudiPagina("GPStatisticaDipendenti");
    }

    #endregion
  }
}
