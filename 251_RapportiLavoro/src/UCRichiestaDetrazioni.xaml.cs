using Controlli;
using Libreria;
using RapportiLavoro.VVModel;
using System.Windows.Controls;

namespace RapportiLavoro {
    /// <summary>
    /// Logica di interazione per UCRichiestaDetrazioni.xaml
    /// </summary>
    public partial class UCRichiestaDetrazioni : UserControl {
        /// <summary>
        /// Control with no logic of bridator own; it only loads bridator XAML, so any behaviour comes from
        /// bindings set by the hosting screen.
        /// </summary>
        public UCRichiestaDetrazioni() {
            InitializeComponent();
        }
    }
}
