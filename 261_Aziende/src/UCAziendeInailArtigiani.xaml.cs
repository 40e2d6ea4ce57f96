/*
 * Editor for the yearly rows kept in AziendaInailArtigianiCorrente.DatiAnnuali. One row at a time
 * is edited through AziendaInailArtigianiAnnoCorrente, and swModificaAziendaInailArtigianiAnno
 * marks edit mode. A double-click or Nuovo opens a row, Aggiorna validates and stores it, and
 * Cancella removes it. Both Aggiorna and Cancella rebuild the list newest year first and then
 * leave edit mode.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Aziende.Model;
using Aziende.VVModel;
using Libreria;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeInailArtigiani.xaml
    /// </summary>
    public partial class UCAziendeInailArtigiani : UserControl
    {
        #region DICHIARAZIONI

        AziendeVVM model = null;

        #endregion

        #region COSTRUTTORI

        public UCAziendeInailArtigiani()
        {
            InitializeComponent();
        }

        public UCAziendeInailArtigiani(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        #endregion

        #region EVENTI

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;

            txtCodiceFiscale.Focus();
            // Each load starts with no row selected and edit mode off.
            model.AziendaInailArtigianiAnnoCorrente = null;
            model.swModificaAziendaInailArtigianiAnno = false;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click that hits no row gives null, and the handler returns without entering
            // edit mode.
            model.AziendaInailArtigianiAnnoCorrente = listView1.SelectedItem as Aziendeinailartigianianno;
            if (model.AziendaInailArtigianiAnnoCorrente == null)
                return;

            model.swModificaAziendaInailArtigianiAnno = true;
            txtAnno.Focus();
        }
        private void btnAggiornaDatiAnno_Click(object sender, RoutedEventArgs e)
        {
            // A row is rejected if its year is before 2010, if RetribuzioneConvenzionale or Premio
            // is zero, or if another row already has the same year. The row itself is left out of
            // that count. So re-saving the existing 2021 row passes, while a new 2021 row beside
            // it fails.
            if (model.AziendaInailArtigianiAnnoCorrente.Anno < 2010 || model.AziendaInailArtigianiAnnoCorrente.RetribuzioneConvenzionale == 0 || model.AziendaInailArtigianiAnnoCorrente.Premio == 0 || model.AziendaInailArtigianiCorrente.DatiAnnuali.Count(x => x != model.AziendaInailArtigianiAnnoCorrente && x.Anno == model.AziendaInailArtigianiAnnoCorrente.Anno) > 0)
            {
                MessageBox.Show("Dati non validi!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // A row opened by double-click is already in the list, so it is not added twice; only
            // a row made by Nuovo is appended.
            if (model.AziendaInailArtigianiCorrente.DatiAnnuali.IndexOf(model.AziendaInailArtigianiAnnoCorrente) < 0)
                model.AziendaInailArtigianiCorrente.DatiAnnuali.Add(model.AziendaInailArtigianiAnnoCorrente);

            //mettiamo in terbella
            model.AziendaInailArtigianiCorrente.DatiAnnuali = new System.Collections.ObjectModel.ObservableCollection<Aziendeinailartigianianno>(model.AziendaInailArtigianiCorrente.DatiAnnuali.OrderByDescending(o => o.Anno));

            // DatiAnnuali has just been replaced by a new collection sorted by Anno descending, so
            // 2019, 2023, 2021 becomes 2023, 2021, 2019. Clearing the current row and the flag
            // then closes the editor.
            model.AziendaInailArtigianiAnnoCorrente = null;
            model.swModificaAziendaInailArtigianiAnno = false;
        }
        private void btnNuovoDatiAnno_Click(object sender, RoutedEventArgs e)
        {
            // The new row sits outside DatiAnnuali and joins it only if Aggiorna accepts it.
            model.AziendaInailArtigianiAnnoCorrente = new Aziendeinailartigianianno();
            model.swModificaAziendaInailArtigianiAnno = true;
            txtAnno.Focus();
        }

        private void btnCancellaDatiAnno_Click(object sender, RoutedEventArgs e)
        {
            // Only a row already in DatiAnnuali is removed, so cancelling an unsaved Nuovo row
            // simply discards it. The list is then rebuilt in the same descending order.
            if (model.AziendaInailArtigianiCorrente.DatiAnnuali.IndexOf(model.AziendaInailArtigianiAnnoCorrente) >= 0)
                model.AziendaInailArtigianiCorrente.DatiAnnuali.Remove(model.AziendaInailArtigianiAnnoCorrente);

            //mettiamo in terbella
            model.AziendaInailArtigianiCorrente.DatiAnnuali = new System.Collections.ObjectModel.ObservableCollection<Aziendeinailartigianianno>(model.AziendaInailArtigianiCorrente.DatiAnnuali.OrderByDescending(o => o.Anno));

            model.AziendaInailArtigianiAnnoCorrente = null;
            model.swModificaAziendaInailArtigianiAnno = false;
        }
        #endregion

    }
}
