/*
 * Month navigation toolbar: its click handlers forward directly to the shared TableauMatrimoniVVM,
 * which also serves as the binding source for the toolbar's XAML.
 */
using Libreria.GestioneTabelle;
using Microsoft.Win32;
using System.Windows;
using System.Windows.Input;
using TableauMatrimoni.VVModel;

namespace TableauMatrimoni.ControlliTableauEventi
{
    public partial class ToolBarTableauEventi
    {
        private TableauMatrimoniVVM model;

        public ToolBarTableauEventi(TableauMatrimoniVVM model)
        {
            InitializeComponent();
            this.model = model;
            // XAML bindings resolve against the same view-model the handlers call, so month
            // changes made by clicks show through those bindings.
            this.DataContext = model;
        }

        private void Image_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {

        }

        private void meseprecedente(object sender, MouseButtonEventArgs e)
        {
            model.MesePrecedente();
        }

        private void mesecorrente(object sender, MouseButtonEventArgs e)
        {
            model.VaiMeseCorrente();
        }

        private void mesesuccessivo(object sender, MouseButtonEventArgs e)
        {
            model.MeseSuccessivo();
        }
    }
}
