/*
 * Summary view by type with no logic of its own: the constructor builds the XAML tree and sets the
 * shared PrenotazioniVVM as DataContext for its bindings.
 */
using System.Windows;
using Libreria;
using Prenotazioni.VVModel;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniRiepilogoTipologie.xaml
    /// </summary>
    public partial class UCPrenotazioniRiepilogoTipologie
    {
        private PrenotazioniVVM model;

        public UCPrenotazioniRiepilogoTipologie(PrenotazioniVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
