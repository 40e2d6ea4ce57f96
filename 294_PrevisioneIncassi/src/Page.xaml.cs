/*
 * Holds the filter values the XAML binds to and turns each button into one report. The constructor
 * fills the pick lists from the provider, chooses the first property, sets the period and only
 * then makes the page its own DataContext. Each click handler passes the current filter values to
 * one provider query. Stampa then pairs that result with a report file and a title and shows it
 * modally.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using Main;
using PrevisioneIncassi.DataAccess;
using PrevisioneIncassi.Model;

namespace PrevisioneIncassi
{
    /// <summary>
    /// The entry page Main opens: the provider's filters (property, period from the hotel's working
    /// date to a month later, customer, channel, market, options left out) and its two prints, the
    /// takings forecast of the bookings and the open due dates of the accounts.
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// One provider serves the page for its whole life: the constructor's list loads and both
        /// report queries all go through it.
        /// </summary>
        private readonly PrevisioneIncassiProvider provider = new PrevisioneIncassiProvider();

        public ObservableCollection<Strutturericettive> ListaStrutture { get; set; }
        public Strutturericettive StrutturaFiltro { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public ObservableCollection<Clifor> ListaClifor { get; set; }
        public Clifor CliforFiltro { get; set; }
        public ObservableCollection<Canali> ListaCanali { get; set; }
        public Canali CanaleFiltro { get; set; }
        public ObservableCollection<Canali> ListaMercati { get; set; }
        public Canali MercatoFiltro { get; set; }
        /// <summary>
        /// Starts true, so options are left out of the forecast unless the user clears the box.
        /// Only Previsione_Click passes it; the due-dates query does not take it.
        /// </summary>
        public bool swEscludiOpzioni { get; set; } = true;

        public Page1()
        {
            InitializeComponent();
            ListaStrutture = provider.CaricaStrutture();
            StrutturaFiltro = ListaStrutture.FirstOrDefault();
            DataInizio = LibreriaHotel.VarieHotel.GetObviTix().DataLavoro;
            // The period covers one month less a day. A working date on the 15th gives an end on
            // the 14th of the next month. From the 31st before a 30-day month, AddMonths clamps to
            // the 30th, so the end falls on the 29th.
            DataFine = DataInizio.AddMonths(1).AddDays(-1);
            ListaClifor = provider.CaricaClifor();
            ListaCanali = provider.CaricaCanali("C");
            ListaMercati = provider.CaricaCanali("M");
            // Set after every property above is filled, so the bindings read the loaded lists and
            // the default period when they attach.
            DataContext = this;
        }

        private void Previsione_Click(object sender, RoutedEventArgs e)
        {
            // With no property chosen nothing is printed. Stampa would also dereference
            // StrutturaFiltro for its heading.
            if (StrutturaFiltro == null) return;
            // This query takes the property's Id and the exclude-options flag. The due-dates query
            // below takes the whole property object and no flag.
            Stampa(provider.CaricaDati(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, CanaleFiltro, MercatoFiltro, swEscludiOpzioni), "PrevisioneIncassi.rdlc", "Previsione incassi");
        }

        private void Scadenze_Click(object sender, RoutedEventArgs e)
        {
            if (StrutturaFiltro == null) return;
            Stampa(provider.CaricaScadenze(StrutturaFiltro, DataInizio, DataFine, CliforFiltro, CanaleFiltro, MercatoFiltro), "PrevisioneIncassiScadenze.rdlc", "Scadenze da incassare");
        }

        private void Stampa(object dati, string report, string titolo)
        {
            // The report receives two named values: Intestazione1 names the property, and
            // Intestazione2 joins the title to the period, both dates in the current culture's
            // short format.
            var parametri = new List<ParametriReport>
            {
                new ParametriReport { Nome = "Intestazione1", Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione },
                new ParametriReport { Nome = "Intestazione2", Valore = titolo + " dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString() }
            };
            // ShowDialog blocks until the viewer is closed, so the page cannot start a second
            // print meanwhile.
            new ElsatixRepo("PrevisioneIncassi", dati, report, parametri).ShowDialog();
        }
    }
}
