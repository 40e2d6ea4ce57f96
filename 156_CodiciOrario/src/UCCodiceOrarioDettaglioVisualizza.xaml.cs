/*
 * Detail-line list for the current code. It binds to the shared model, loads the lines when shown,
 * and opens the detail editor on a double-click. Both handlers dereference the model, so this
 * control needs the constructor that takes one.
 */
using System.Windows;
using System.Windows.Input;
using CodiciOrario.DataAccess;
using Libreria;
using CodiciOrario.VVModel;
using CodiciOrario.Model;
using System.Windows.Controls;
using Controlli;

namespace CodiciOrario
{
    public partial class UCCodiceOrarioDettaglioVisualizza : UserControl
    {
        private CodiciOrarioVVM model = null;
        public UCCodiceOrarioDettaglioVisualizza()
        {
            InitializeComponent();
        }
        public UCCodiceOrarioDettaglioVisualizza(CodiciOrarioVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaListaGPCodiceOrarioDettaglio();
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageUCCodiceOrarioDettaglio();
        }
    }
}
