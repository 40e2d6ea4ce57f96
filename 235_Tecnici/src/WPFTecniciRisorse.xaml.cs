/*
 * Modal editor for the current technician's rooms on the shared TecniciVVM. The constructor calls
 * LeggiSaleTecnico before the window is shown, and the update button checks ListaRisorseTecnico
 * before it saves through AggiornaSaleTecnico and closes.
 */
using Controlli;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using Tecnici.DataAccess;
using Tecnici.Model;
using Tecnici.VVModel;

namespace Tecnici
{
    /// <summary>
    /// Logica di interazione per WPFTecniciRisorse.xaml
    /// </summary>
    public partial class WPFTecniciRisorse : Window
    {
        private TecniciVVM model = null;
        public WPFTecniciRisorse(TecniciVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.LeggiSaleTecnico();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Only rooms that are both default and enabled count, so a default but disabled room
            // is allowed. On error the window stays open for correction.
            if (model.ListaRisorseTecnico.Count(x => x.swPredefinito && x.swAbilitato) > 1)
            {
                System.Windows.MessageBox.Show("Impostare solo una sala predefinita!",
                                  Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);

            }
            else
            {
                model.AggiornaSaleTecnico();
                this.Close();
            }
        }
    }
}
