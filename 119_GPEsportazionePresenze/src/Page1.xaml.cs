/*
 * Builds the provider, view model and user control, then picks the company: the global current
 * company if it is set and non-zero, otherwise the search dialog. If no company ends up selected,
 * because the dialog was cancelled or the id is not in the loaded list, the page is closed instead
 * of showing the control.
 */
using GPEsportazionePresenze.DataAccess;
using GPEsportazionePresenze.VVModel;
using System.Windows.Controls;

namespace GPEsportazionePresenze
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {

        private GPEsportazionePresenzeVVM model = null;
        public Page1()
        {
            InitializeComponent();
            GPEsportazionePresenzeProvider p = new GPEsportazionePresenzeProvider();
            model = new GPEsportazionePresenzeVVM(p);
            UCGPEsportazionePresenze uc= new UCGPEsportazionePresenze(model);
            if (Libreria.InfoGlobali.IdAziendaCorrente == null || Libreria.InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.CaricaAzienda(Libreria.InfoGlobali.IdAziendaCorrente.Value);
            if (model.AziendaCorrente == null) {
                Libreria.InfoGlobali.ChiudiPagina("GPEsportazionePresenze");
            }
            else
                zenrelorGrid1.Children.Add(uc);

        }
    }
}
