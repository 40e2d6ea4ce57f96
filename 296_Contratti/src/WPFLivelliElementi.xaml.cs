/*
 * Dialog for choosing an element level, bound to ContrattiVVM. On OK it saves the chosen element
 * through the model, passing along the operation type that the caller set.
 */
using Contratti.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per WPFLivelliElementi.xaml
    /// </summary>
    public partial class WPFLivelliElementi : Window
    {
        private ContrattiVVM model;
        /// <summary>
        /// The caller sets this before showing the window, and OK passes it unchanged to
        /// SalvaElemento.
        /// </summary>
        public byte TipoOperazione { get; set; }
        public WPFLivelliElementi(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            // A null or zero ElementoId skips saving, but the window closes anyway.
            if (!model.ElementoId.IsNullOrZero()) model.SalvaElemento(TipoOperazione);
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
