/*
 * A dialog that binds to itself and shows the given list of Tabelle, with Documento starting as a
 * new empty Tabelle. ShowDialog blocks until the window closes and then returns Documento. One
 * button keeps it, the other sets it to null first, so a null result means cancelled.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;

using LibroUnico.Model;
using Controlli;
using Libreria.GestioneTabelle;

namespace LibroUnico
{
    public partial class WPFAllegato : Window
    {
        private List<Tabelle> documenti;
        public List<Tabelle> Documenti
        {
            get { return documenti; }
            set { documenti = value; }
        }

        private Tabelle documento;
        public Tabelle Documento
        {
            get { return documento; }
            set { documento = value; }
        }


        public WPFAllegato( List<Tabelle> documenti)
        {
            InitializeComponent();

            Documenti = documenti;
            Documento = new Tabelle();
            this.DataContext = this;
        }
        /// <summary>
        /// This hides Window.ShowDialog, so the caller must hold a WPFAllegato reference to get the
        /// Tabelle back. Closing from the title bar returns the unchanged Documento, not null.
        /// </summary>
        public Tabelle ShowDialog()
        {
            base.ShowDialog();
            return Documento;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            this.Documento = null;
            this.Close();
        }

    }

}
