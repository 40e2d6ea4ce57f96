/*
 * Notes panel: clicking a note places that same item, not a clone, into RapportoNotaCorrente and
 * sets swModificaNota to true.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportoLavoroNote.xaml
    /// </summary>
    public partial class UCRapportoLavoroNote : UserControl
    {
        RapportiLavoroVVM model;
        public UCRapportoLavoroNote(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
        }

        private void SelezionaNota(object sender, MouseButtonEventArgs e)
        {
            // sender is cast with as, so the handler expects to be attached to a
            // Controlli.ListView; an empty selection is ignored.
            var lst = sender as Controlli.ListView;   
            if (lst.SelectedItem == null) return;
            model.RapportoNotaCorrente = lst.SelectedItem as Rapportilavoronote;
            model.swModificaNota = true;
        }

    }
}
