/*
 * Editor control that only loads its layout and binds to the shared view model, with no handlers
 * defined here. The parameterless constructor does neither.
 */
using MatrimoniTipiEventi.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace MatrimoniTipiEventi
{
    /// <summary>
    /// Logica di interazione per UCMatrimoniTipiEventiGestione.xaml
    /// </summary>
    public partial class UCMatrimoniTipiEventiGestione : UserControl
    {
        private MatrimoniTipiEventiVVM model;
        public UCMatrimoniTipiEventiGestione(MatrimoniTipiEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        public UCMatrimoniTipiEventiGestione()
        {
        }
    }
}
