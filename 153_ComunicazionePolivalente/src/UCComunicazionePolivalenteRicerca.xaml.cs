/*
 * Code-behind for the search view. It binds to the given view model, registers itself on that view
 * model's UCCPRI property and forwards user actions to it. Leaving the clifor combo runs
 * RIcercaClifor, and double-clicking a result row passes that row to RichiamoRicerca. The exit
 * button uses the same EsciPageQuadri as the quadro views.
 */
#region using
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Model = ComunicazionePolivalente.Model;
using VVM = ComunicazionePolivalente.VVModel;
using Microsoft.Win32;

#endregion

namespace ComunicazionePolivalente
{
    /// <summary>
    /// Logica di interazione per UCComunicazionePolivalenteRicerca.xaml
    /// </summary>
    public partial class UCComunicazionePolivalenteRicerca : UserControl
    {
        #region Dichiarazioni
        private VVM.ComunicazionePolivalenteVVM model = null;
        #endregion

        #region Costruttori
        public UCComunicazionePolivalenteRicerca()
        {

        }

        public UCComunicazionePolivalenteRicerca(VVM.ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registering here, after DataContext is set, gives the view model a back reference to
            // this view.
            model.UCCPRI = this;
        }

        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageQuadri();

        }

        private void lstRicerca_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Model.ListaRicerca tmp = new Model.ListaRicerca();
            // Whatever SelectedItem holds, null included, is passed on to RichiamoRicerca. An item
            // that is not a ListaRicerca makes the cast throw.
            tmp = (ComunicazionePolivalente.Model.ListaRicerca)lstRicerca.SelectedItem;
            model.RichiamoRicerca(tmp);
        }
        private void cmbClifor_LostFocus(object sender, RoutedEventArgs e)
        {
            // A zero IdCliforRicerca skips the search, and any other id runs it.
            if (model.IdCliforRicerca != 0)
                model.RIcercaClifor();
        }
    }
}
