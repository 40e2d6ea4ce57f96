/*
 * Code-behind for the main memorandum edit view, holding its state in ItemCorrente of a
 * MemorandumVVM shared with the email views. The memorandum type drives which fields are visible,
 * with "A" showing place and anagrafica and "E" handing over to the email view. The recipient type
 * rebuilds ListaDestinatari from categories or technicians and ticks the entries already among the
 * memorandum's recipients. The recurrence type and the "all days" flag enable or disable the
 * weekday checkboxes, clearing their values when disabled, while update, delete and exit are
 * delegated to the view model.
 */
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using Memorandum.VVModel;
using Memorandum.Model;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Memorandum
{
    public partial class UCMemorandumGestione : UserControl
    {
        private MemorandumVVM model = null;

        public UCMemorandumGestione()
        {
        }

        public UCMemorandumGestione(MemorandumVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

            // The recipient combo stays hidden until a "C" or "T" recipient type fills it.
            cmbDestinatari.Visibility = Visibility.Collapsed;

            // Initial visibility follows the type already on the item; unlike the type handler,
            // TipoDestinatari is not forced here.
            if (model.ItemCorrente.Tipo == "A")
            {
                lblLuogo.Visibility = Visibility.Visible;
                txtLuogo.Visibility = Visibility.Visible;
                lblAnagrafica.Visibility = Visibility.Visible;
                cbrAnagrafica.Visibility = Visibility.Visible;
            }
            else
            {
                lblLuogo.Visibility = Visibility.Collapsed;
                txtLuogo.Visibility = Visibility.Collapsed;
                lblAnagrafica.Visibility = Visibility.Collapsed;
                cbrAnagrafica.Visibility = Visibility.Collapsed;
            }

            // With search mode "I" the anagrafica box searches on DescrizioneInterna instead of
            // the path it otherwise uses.
            if (Libreria.InfoGlobali.TipoRicercaAnagrafica == "I") cbrAnagrafica.SearchMemberPath = "DescrizioneInterna";
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }

        private void cmbTipoDestinatari_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // If either source list is missing, neither the combo nor the ticks are updated.
            if (model.ListaCategorie == null || model.ListaTecnici == null) return;

            switch (model.ItemCorrente.TipoDestinatari)
            {
                // "G" and "P" only hide the combo and leave ListaDestinatari as it was.
                case "G":
                    cmbDestinatari.Visibility = Visibility.Collapsed;
                    break;
                case "P":
                    cmbDestinatari.Visibility = Visibility.Collapsed;
                    break;
                case "C":
                    // Fresh Tabelle copies are built, so setting Selezionato on them does not
                    // touch the objects in ListaCategorie.
                    model.ListaDestinatari = new System.Collections.ObjectModel.ObservableCollection<Tabelle>();
                    foreach (Tabelle i in model.ListaCategorie)
                        model.ListaDestinatari.Add(new Tabelle() { Id = i.Id, Descrizione = i.Descrizione });
                    cmbDestinatari.Visibility = Visibility.Visible;
                    break;
                case "T":
                    model.ListaDestinatari = new System.Collections.ObjectModel.ObservableCollection<Tabelle>();
                    // The current technician is left out; with technicians 1, 2, 3 and current 2,
                    // the list holds 1 and 3.
                    foreach (Tecnici i in model.ListaTecnici)
                        if (i.Id != model.TecnicoCorrente.Id) model.ListaDestinatari.Add(new Tabelle() { Id = i.Id, Descrizione = i.Descrizione });
                    cmbDestinatari.Visibility = Visibility.Visible;
                    break;
            }

            // For non-email types, each existing recipient whose IdDestinatario matches an Id in
            // the list gets ticked; recipients with no match are ignored.
            if (model.ItemCorrente.Tipo != "E")
            {
                foreach (Memorandumdestinatari itemd in model.ItemCorrente.ListaDestinatari )
                {
                    Tabelle ii = model.ListaDestinatari.FirstOrDefault(x => x.Id == itemd.IdDestinatario);
                    if (ii != null) ii.Selezionato = true;
                }
            }


        }

        private void cmbTipoRicorrenza_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Any recurrence other than "G" disables every day checkbox and sets all the day flags
            // to null, so no earlier day choice survives.
            if (model.ItemCorrente.TipoRicorrenza != "G")
            {
                cbTutti.IsEnabled = false;
                cbLU.IsEnabled = false;
                cbMA.IsEnabled = false;
                cbME.IsEnabled = false;
                cbGI.IsEnabled = false;
                cbVE.IsEnabled = false;
                cbSA.IsEnabled = false;
                cbDO.IsEnabled = false;
                cbFeste.IsEnabled = false;
                model.ItemCorrente.swTutti = null;
                model.ItemCorrente.swLunedi = null;
                model.ItemCorrente.swMartedi = null;
                model.ItemCorrente.swMercoledi = null;
                model.ItemCorrente.swGiovedi = null;
                model.ItemCorrente.swVenerdi = null;
                model.ItemCorrente.swSabato = null;
                model.ItemCorrente.swDomenica = null;
                model.ItemCorrente.swEscludiFestivi = null;
            }
            else
            {
                // Re-enabling does not restore values cleared earlier.
                cbTutti.IsEnabled = true;
                cbLU.IsEnabled = true;
                cbMA.IsEnabled = true;
                cbME.IsEnabled = true;
                cbGI.IsEnabled = true;
                cbVE.IsEnabled = true;
                cbSA.IsEnabled = true;
                cbDO.IsEnabled = true;
                cbFeste.IsEnabled = true;
            }
        }

        private void cbTutti_Checked(object sender, RoutedEventArgs e)
        {
            // Reads the bound swTutti flag, not the sender; when true the single days are disabled
            // and cleared, otherwise re-enabled, while the holiday exclusion is left alone.
            if (model.ItemCorrente.swTutti == true)
            {
                cbLU.IsEnabled = false;
                cbMA.IsEnabled = false;
                cbME.IsEnabled = false;
                cbGI.IsEnabled = false;
                cbVE.IsEnabled = false;
                cbSA.IsEnabled = false;
                cbDO.IsEnabled = false;
                model.ItemCorrente.swLunedi = null;
                model.ItemCorrente.swMartedi = null;
                model.ItemCorrente.swMercoledi = null;
                model.ItemCorrente.swGiovedi = null;
                model.ItemCorrente.swVenerdi = null;
                model.ItemCorrente.swSabato = null;
                model.ItemCorrente.swDomenica = null;
            }
            else
            {
                cbLU.IsEnabled = true;
                cbMA.IsEnabled = true;
                cbME.IsEnabled = true;
                cbGI.IsEnabled = true;
                cbVE.IsEnabled = true;
                cbSA.IsEnabled = true;
                cbDO.IsEnabled = true;
            }
        }

        private void cmbTipo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Type "E" switches to the email view, whose type handler switches back for any other
            // value.
            if (model.ItemCorrente.Tipo == "E")
            {
                model.VediEmail();
            }
            else if (model.ItemCorrente.Tipo == "A")
            {
                // Type "A" forces the recipient type to "P" and shows the place and anagrafica
                // fields.
                model.ItemCorrente.TipoDestinatari = "P";
                lblLuogo.Visibility = Visibility.Visible;
                txtLuogo.Visibility = Visibility.Visible;
                lblAnagrafica.Visibility = Visibility.Visible;
                cbrAnagrafica.Visibility = Visibility.Visible;
            }
            else
            {
                // Every other type hides the place and anagrafica fields.
                lblLuogo.Visibility = Visibility.Collapsed;
                txtLuogo.Visibility = Visibility.Collapsed;
                lblAnagrafica.Visibility = Visibility.Collapsed;
                cbrAnagrafica.Visibility = Visibility.Collapsed;
            }
        }
    }
}
