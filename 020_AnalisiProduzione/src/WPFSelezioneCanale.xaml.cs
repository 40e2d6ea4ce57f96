/*
 * Dialog that prints a channel report: from the full list it was given, it keeps the rows of the
 * channel selected in the model, caps them at 30 entries by folding the smaller ones into an
 * "Altri" row, and opens the report viewer with the stored parameters.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;

using AnalisiProduzione.Model;

using Controlli;

using System.Collections.ObjectModel;

namespace AnalisiProduzione
{
    public partial class WPFSelezioneCanale : Window
    {
        private VVModel.AnalisiProduzioneVVM model;
        private ObservableCollection<StampaCanale> listacompleta = null;
        private List<Main.ParametriReport> listaparametri = null;

        public WPFSelezioneCanale(VVModel.AnalisiProduzioneVVM model, ObservableCollection<StampaCanale> listastampa, List<Main.ParametriReport> listaparametri)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            this.listacompleta = listastampa;
            this.listaparametri = listaparametri;
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            int massimo = 30;
            List<object> lista = new List<object>();
            // Only rows whose IdCanale matches the channel currently chosen in model.CanaleFiltro
            // are printed.
            ObservableCollection<StampaCanale> listastampa = new ObservableCollection<StampaCanale>(this.listacompleta.Where(x => x.IdCanale == model.CanaleFiltro.Id));
            // With no rows for that channel nothing is shown.
            if (listastampa.Count() == 0) return;

            if (listastampa.Count() > massimo)
            {
                // Sorting by Prodotto descending keeps the largest producers as individual rows.
                ObservableCollection<StampaCanale> lista1 = new ObservableCollection<StampaCanale>(listastampa.OrderByDescending(o => o.Prodotto));
                listastampa = new ObservableCollection<StampaCanale>();
                StampaCanale nuovo = new StampaCanale();
                nuovo.DescrizioneCanale = lista1[0].DescrizioneCanale;
                nuovo.DescrizioneSoggetto = "Altri";
                int contarighe = 0;
                foreach (StampaCanale v in lista1)
                {
                    contarighe++;
                    // For example, with 45 rows the first 29 are kept as they are and rows 30 to
                    // 45 are summed into the Altri row, giving 30 entries in total.
                    if (contarighe < massimo)
                        listastampa.Add(v);
                    else
                    {
                        nuovo.Prodotto += v.Prodotto;
                        nuovo.Camere += v.Camere;
                        nuovo.Presenze += v.Presenze;
                        // Altri is added only once, when the 30th row is reached.
                        if (contarighe == massimo)
                            listastampa.Add(nuovo);
                    }
                }
            }

            // The report receives a list of data sources, and this collection is bridator only source.
            lista.Add(listastampa);
            Main.ElsatixRepo repo = new Main.ElsatixRepo("AnalisiProduzione",
                                                       lista,
                                                       "AnalisiProduzioneGraficaCanale.rdlc",
                                                       listaparametri,
                                                       true);
            // Opens modally, so the click handler waits until the report window closes.
            repo.ShowDialog();
        }
    }
}
