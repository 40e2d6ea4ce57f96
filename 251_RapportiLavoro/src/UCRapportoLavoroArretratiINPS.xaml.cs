/*
 * Panel for INPS arrears entries: selecting a row copies it into the view model for editing, the
 * button moves focus to txtAnnoMeseDm, and two buttons run GestioneRicalcoloINPS, with
 * btnRicalcolo passing false and btnRestituzione passing true. Unlike several sibling panels, its
 * constructor does not set DataContext.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportoLavoroArretratiINPS.xaml
    /// </summary>
    public partial class UCRapportoLavoroArretratiINPS : UserControl
    {
      public  RapportiLavoroVVM model { get; set; }
        public UCRapportoLavoroArretratiINPS( RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            txtAnnoMeseDm.Focus();
          
        }

        private void lst_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (lstratei.SelectedItem == null) return;
            // The selected Rapportilavoroinfoagg is handed over as a Clone rather than the list's
            // instance, and AbilitaNuovo is raised only after a non-null selection.
            model.InfoaggCorrente = ((Rapportilavoroinfoagg)lstratei.SelectedItem).Clone() as Rapportilavoroinfoagg;
            model.AbilitaNuovo = true;
        }

        private void btnRicalcolo_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneRicalcoloINPS(false);
        }

        private void btnRestituzione_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneRicalcoloINPS(true);

        }
    }
}
