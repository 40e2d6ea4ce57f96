/*
 * Hosts the attendance view bound to the shared PresenzeVVM, which becomes its data context; on
 * load it passes its own height to the view model before asking it to build the button panel, so
 * the panel is built with that height.
 */
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using Controlli;
using Libreria;
using LibreriaPaghe;
using Main;
using Presenze.LibreriaPresenze;
using Presenze.Model;
using Presenze.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Presenze
{
    /// <summary>
    /// Logica di interazione per UCPresenze.xaml
    /// </summary>
    public partial class UCPresenze : UserControl
    {
        PresenzeVVM model = null;

        public UCPresenze(PresenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            model.CreaPannello();

        }
    }
}
