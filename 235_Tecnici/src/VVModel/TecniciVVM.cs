/*
 * Holds the state behind the technicians' pages: the lists, the technician and category being
 * edited, and the halls of the current technician. Pages open with InfoPage.VediPage on ListaUC
 * and close through EsciPageGestione, which reloads both lists before leaving. Every read and
 * write goes through TecniciProvider. Wherever both lists are read, categories come first, because
 * the technicians' list takes its category descriptions from them. The two commands guard saving
 * and deleting, and the hall methods work on ItemCorrente's id.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Microsoft.Win32;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using MessageBox = System.Windows.MessageBox;

namespace Tecnici.VVModel
{
    /// <summary>
    /// The technicians' screens: the list, the detail, the categories and the halls window share
    /// this view model.
    /// </summary>
    public class TecniciVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of open pages handed to InfoPage.VediPage and InfoPage.EsciPage.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private DataAccess.TecniciProvider provider;
        /// <summary>
        /// Tells provider.Aggiorna whether to insert a row: Aggiungi sets it and Modifica clears
        /// it.
        /// </summary>
        public bool NuovoItem = false;

        public event PropertyChangedEventHandler PropertyChanged;

        public Controlli.Command.DelegateCommand AggiornaCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaCommand { get; private set; }

        private Model.Tecnici itemcorrente;
        public Model.Tecnici ItemCorrente { get { return itemcorrente; } set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); } }

        private Model.Tecnicicategorie categoriacorrente;
        public Model.Tecnicicategorie CategoriaCorrente { get { return categoriacorrente; } set { categoriacorrente = value; OnPropertyChanged("CategoriaCorrente"); } }

        private ObservableCollection<Model.Tecnici> listatecnici;
        public ObservableCollection<Model.Tecnici> ListaTecnici { get { return listatecnici; } set { listatecnici = value; OnPropertyChanged("ListaTecnici"); } }

        private ObservableCollection<Model.Tecnicicategorie> listatipitecnici;
        public ObservableCollection<Model.Tecnicicategorie> ListaTipiTecnici { get { return listatipitecnici; } set { listatipitecnici = value; OnPropertyChanged("ListaTipiTecnici"); } }

        private ObservableCollection<Model.TecniciRisorse> listarisorsetecnico;
        public ObservableCollection<Model.TecniciRisorse> ListaRisorseTecnico { get { return listarisorsetecnico; } set { listarisorsetecnico = value; OnPropertyChanged("ListaRisorseTecnico"); } }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaSesso { get; set; }

        public TecniciVVM(DataAccess.TecniciProvider provider)
        {
            this.provider = provider;
            ListaTipiTecnici = provider.GetCategorie();
            ListaTecnici = provider.GetTecnici(ListaTipiTecnici);
            // Read once here; EsciPageGestione does not reload it.
            ListaSesso = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle("SESSO");
            // Saving needs a registry that reports itself valid, and deleting needs a technician
            // already stored (Id not 0). DelegateCommand asks these again on each requery, so the
            // buttons follow the edits.
            AggiornaCommand = new Controlli.Command.DelegateCommand(o => Aggiorna(), o => ItemCorrente != null && ItemCorrente.Anagrafica != null && ItemCorrente.Anagrafica.IsValid);
            CancellaCommand = new Controlli.Command.DelegateCommand(o => Cancella(), o => ItemCorrente != null && ItemCorrente.Id != 0);
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public void Aggiungi()
        {
            // The new technician gets an empty registry, so the bindings and the save predicate
            // have one to work on.
            ItemCorrente = new Model.Tecnici { Anagrafica = new Anagrafica() };
            NuovoItem = true;
            InfoPage.VediPage<UCTecniciGestione>(ListaUC, this);
        }

        public void Modifica(Model.Tecnici item)
        {
            if (item == null)
                return;
            // The list's own instance is edited, so changes show in the list until
            // EsciPageGestione reloads it.
            ItemCorrente = item;
            NuovoItem = false;
            InfoPage.VediPage<UCTecniciGestione>(ListaUC, this);
        }

        public void Aggiorna()
        {
            // A failed save keeps the detail page open with the user's data.
            if (!provider.Aggiorna(ItemCorrente, NuovoItem))
                return;
            EsciPageGestione();
        }

        public void Cancella()
        {
            // No is the default result; only Yes goes on to delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                     MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.Cancella(ItemCorrente))
                return;
            EsciPageGestione();
        }

        /// <summary>Back to the screen below, with the lists read again.</summary>
        public void EsciPageGestione()
        {
            // Categories come first, because GetTecnici takes its category descriptions from them.
            ListaTipiTecnici = provider.GetCategorie();
            ListaTecnici = provider.GetTecnici(ListaTipiTecnici);
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>Prints the technicians' list.</summary>
        public void AggiornaDestipo()
        {
            // The report gets the list as it is now, with no parameters, and opens modally.
            Main.ElsatixRepo repo = new Main.ElsatixRepo("Tecnici", ListaTecnici, "Tecnici.rdlc", new List<Main.ParametriReport>());
            repo.ShowDialog();
        }

        /// <summary>Writes the list to a CSV file that the user picks.</summary>
        public void Esportazione()
        {
            SaveFileDialog dlg = new SaveFileDialog { Filter = "File CSV|*.csv", FileName = "Tecnici.csv" };
            if (dlg.ShowDialog() != true)
                return;
            // Encoding.UTF8 writes a byte order mark at the start of the file.
            File.WriteAllText(dlg.FileName, TestoEsportazione(ListaTecnici), Encoding.UTF8);
            MessageBox.Show("Operazione Completata", InfoGlobali.TitoloMessaggio);
        }

        /// <summary>One line a technician, ';'-separated, after a heading line.</summary>
        public static string TestoEsportazione(IEnumerable<Model.Tecnici> lista)
        {
            StringBuilder sb = new StringBuilder();
            sb.AppendLine("Nominativo;Categoria;Sigla;Cassa;Notifiche");
            foreach (var t in lista)
                sb.AppendLine(string.Join(";", t.Descrizione, t.DescrizioneTipo, t.Sigla, t.NumeroCassa, t.AbilitazioniNotifiche));
            return sb.ToString();
        }

        public void GestioneCategorie()
        {
            // The categories page opens with a blank category, ready to be filled as a new one.
            CategoriaCorrente = new Model.Tecnicicategorie();
            InfoPage.VediPage<UCTecniciCategorie>(ListaUC, this);
        }

        public void NuovaCategoria()
        {
            CategoriaCorrente = new Model.Tecnicicategorie();
        }

        public void ModificaCategoria(Model.Tecnicicategorie item)
        {
            // The list's instance is edited directly; AggiornaCategoria saves it by its id.
            CategoriaCorrente = item;
        }

        /// <summary>A category needs its code and description.</summary>
        public void AggiornaCategoria()
        {
            if (string.IsNullOrWhiteSpace(CategoriaCorrente.Codice) || string.IsNullOrWhiteSpace(CategoriaCorrente.Descrizione))
            {
                MessageBox.Show("Inserire codice e descrizione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Id 0 makes the provider insert. After a save the list is reread and a blank category
            // is set, so the next entry is a new one.
            if (!provider.AggiornaCategoria(CategoriaCorrente))
                return;
            ListaTipiTecnici = provider.GetCategorie();
            CategoriaCorrente = new Model.Tecnicicategorie();
        }

        public void CancellaCategoria()
        {
            // A category never saved has nothing to delete.
            if (CategoriaCorrente == null || CategoriaCorrente.Id == 0)
                return;
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                     MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.CancellaCategoria(CategoriaCorrente))
                return;
            ListaTipiTecnici = provider.GetCategorie();
            CategoriaCorrente = new Model.Tecnicicategorie();
        }

        public void LeggiSaleTecnico()
        {
            // For a technician not yet saved (Id 0), no links match, so every hall comes back
            // disabled.
            ListaRisorseTecnico = provider.GetSaleTecnico(ItemCorrente.Id);
        }

        public void AggiornaSaleTecnico()
        {
            // Stores all of ListaRisorseTecnico, so LeggiSaleTecnico must have filled it for the
            // same technician.
            provider.AggiornaSaleTecnico(ItemCorrente.Id, ListaRisorseTecnico);
        }
    }
}
