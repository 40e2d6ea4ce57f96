/*
 * Code-behind for the list of a structure's closures. Each button forwards to the shared
 * StruttureRicettiveVVM to create, update or delete a closure or to leave the screen, and a
 * double-click picks the row to edit. The model is the DataContext, so the list and fields bind to
 * the same state these methods change.
 */
using StruttureRicettive.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace StruttureRicettive
{
  /// <summary>
  /// Interaction logic for UCStruttureRicettiveChiusure.xaml
  /// </summary>
  public partial class UCStruttureRicettiveChiusure : UserControl
  {
      private StruttureRicettiveVVM model = null;

        public UCStruttureRicettiveChiusure()
        {
            InitializeComponent();
        }

        public UCStruttureRicettiveChiusure(StruttureRicettiveVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Nuovo_Click(object sender, RoutedEventArgs e)
    {
      model.NuovaChiusura();
    }

    private void Aggiorna_Click(object sender, RoutedEventArgs e)
    {
      model.AggiornaChiusura();
    }

    private void Cancella_Click(object sender, RoutedEventArgs e)
    {
      model.CancellaChiusura();
    }

    private void Esci_Click(object sender, RoutedEventArgs e)
    {
      model.EsciPageChiusura();
    }

    private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
      // A double-click with no row selected does nothing; otherwise the row is passed to
      // ModificaChiusura as a Strutturericettivechiusure for editing.
      if (listView1.SelectedItem != null) model.ModificaChiusura(listView1.SelectedItem as StruttureRicettive.Model.Strutturericettivechiusure);
    }
  }
}
