/*
 * A placeholder screen that binds to the shared HACCPVVM model but does nothing with it except
 * close the "HACCP" page from its exit button. Unlike the other HACCP controls, it does not
 * register itself on the model.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;

using Microsoft.EntityFrameworkCore;

using static Libreria.InfoGlobali;
using static Libreria.Varie;

using Controlli;
using Main;
using LibreriaMagazzino;
using Frames = Controlli.Frame;
using Label = Controlli.Label;
using ListBox = Controlli.ListBox;
using Button = Controlli.Button;
using CheckBox = Controlli.CheckBox;
using Image = System.Windows.Controls.Image;
using TextBox = Controlli.TextBox;



using HACCP.VVModel;

namespace HACCP
{
    /// <summary>
    /// Logica di interazione per UCHACCPVuoto.xaml
    /// </summary>
    public partial class UCHACCPVuoto : UserControl
    {
        private HACCPVVM model = null;

        /// <summary>
        /// Leaves both the visual tree and model unset.
        /// </summary>
        public UCHACCPVuoto()
        {
        }

        public UCHACCPVuoto(HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings in the XAML resolve against the model even though no handler here uses it.
            this.DataContext = this.model;
        }

        #region USERCONTROL

        /// <summary>
        /// Empty, so loading changes no state.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        #endregion

        #region BARRA OPERATIVA

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("HACCP");
        }
        #endregion

    }
}
