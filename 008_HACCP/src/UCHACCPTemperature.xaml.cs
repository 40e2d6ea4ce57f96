/*
 * A temperature screen that binds to the shared HACCPVVM model and passes the load, update and
 * print grouping actions to it. It registers itself on the model as UCHT, and its exit button
 * closes the "HACCP" page.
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




namespace HACCP
{
    /// <summary>
    /// Logica di interazione per UCHACCPTemperature.xaml
    /// </summary>
    public partial class UCHACCPTemperature : UserControl
    {
        private VVModel.HACCPVVM model = null;
        /// <summary>
        /// Calls no InitializeComponent and leaves model null, so the handlers below can only run
        /// on an instance built with a model.
        /// </summary>
        public UCHACCPTemperature()
        {
        }
        public UCHACCPTemperature(VVModel.HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Gives the model a back reference to this control after the data context is set.
            model.UCHT = this;
        }

        #region BARRA OPERATIVA

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the page registered as "HACCP", not this control.
            Libreria.InfoGlobali.ChiudiPagina("HACCP");
        }

        private void SceltaRaggruppamento(object sender, RoutedEventArgs e)
        {
            model.CaricaRaggruppamento();
        }

        private void AggiornaRaggruppamento(object sender, RoutedEventArgs e)
        {
            model.AggiornaRaggruppamento();
        }

        private void StampaRaggruppamento(object sender, RoutedEventArgs e)
        {
            model.StampaRaggruppamento();
        }
        #endregion

    }
}
