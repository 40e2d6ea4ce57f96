/*
 * Hosts the editor for one expense note, shown as the Content of a Window that
 * UCNotaSpeseVisualizza opens modally. The shared NotaSpeseVVM is the DataContext, so the fields
 * edit its current note through binding. Save and delete call the view-model first and then close
 * the window.
 */
using Controlli;
using Libreria;
using NotaSpese.Model;
using NotaSpese.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace NotaSpese
{
    /// <summary>
    /// Logica di interazione per UCNotaSpese.xaml
    /// </summary>
    public partial class UCNotaSpese : UserControl
    {
        #region Variabili Private

        private NotaSpeseVVM model;

        #endregion

        #region Metodi
        public UCNotaSpese(NotaSpeseVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Saving comes before closing because the caller is blocked in ShowDialog and re-runs
            // the appointment filter as soon as the window closes.
            model.SalvaNotaSpese();

            ChiudiNotaSpese();
        }

        private void ChiudiNotaSpese(object sender, RoutedEventArgs e)
        {
            ChiudiNotaSpese();
        }

        private void ChiudiNotaSpese()
        {
            // The parent is cast to Window, so closing only works while this control is the
            // Content of a Window.
            Window w = Parent as Window;

            w.Close();
        }

        private void Cancella(object sender, RoutedEventArgs e)
        {
            model.Cancella();

            ChiudiNotaSpese();
        }

        #endregion
    }
}
