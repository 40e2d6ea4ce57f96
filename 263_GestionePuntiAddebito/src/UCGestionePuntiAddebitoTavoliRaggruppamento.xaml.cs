/*
 * User control whose bindings read the view model passed to its constructor; a double-click on the
 * list asks that model to load the grouping, and because no argument is passed, the model must
 * already know from its own state what to load.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Logica di interazione per UCGestionePuntiAddebitoTavoliRaggruppamento.xaml
    /// </summary>
    public partial class UCGestionePuntiAddebitoTavoliRaggruppamento : UserControl
    {
        private VVModel.GestionePuntiAddebitoVVM model = null;
        public UCGestionePuntiAddebitoTavoliRaggruppamento()
        {
            InitializeComponent();
        }
        public UCGestionePuntiAddebitoTavoliRaggruppamento(VVModel.GestionePuntiAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Needs the constructor that takes the model; after the parameterless one, model is still
        /// null here.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.CaricaGestionePuntiAddebitoRaggruppamento();
        }
    }
}
