namespace Domestici {
    using System.Windows;
    using System.Windows.Controls;
    using Controlli;
    using GestioneAnagrafica;
    using Libreria;

    public partial class UCDomesticiStampaCertificazione : UserControl {
        /// <summary>
        /// Used as the print template for the certifications by ElsatixXPS in Stampa.
        /// </summary>
        public UCDomesticiStampaCertificazione() {
            InitializeComponent();
        }
    }
}
