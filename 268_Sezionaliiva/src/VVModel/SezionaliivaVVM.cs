/*
 * Holds the state of the VAT section screen: the list read from SezionaliivaProvider with the
 * TipoFiltro filter, the record being edited and the lookup lists for the edit view's combo boxes.
 * Aggiungi and Modifica set ItemCorrente and NuovoItem, then call VediPageGestione.
 * VediPageGestione shows the edit control and builds fresh save, duplicate and delete commands.
 * EsciPageGestione reloads the list, goes back and disposes those commands. ctrRegistro and
 * ctrTipoCorrispettivi set the swRegistro and swCorrispettivi flags to follow the chosen register
 * and receipts type.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using Model = Sezionaliiva.Model;
using Sezionaliiva.DataAccess;

namespace Sezionaliiva.VVModel
{
    public class SezionaliivaVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Filled by Page1 and passed to InfoPage to show and leave the edit view.
        /// </summary>
        public Stack<UserControl> ListaUC;
       
        /// <summary>
        /// Set by the edit control's own constructor; Duplica reads it, so it must be set before a
        /// duplicate is made.
        /// </summary>
        public UCSezionaliivaGestione UCSC;

        public DelegateCommand DuplicaCommand { get; private set; }
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        private ObservableCollection<Model.Sezionaliiva> listasezionaliiva;
        private Model.Sezionaliiva itemcorrente;
        private bool swrichiamoesterno;
        private string tipofiltro;
        private bool swregistro;
        private bool swcorrispettivi;

        private SezionaliivaProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;

        public ObservableCollection<Model.Sezionaliiva> ListaSezionaliIva
        {
            get { return listasezionaliiva; }
            set { listasezionaliiva = value; OnPropertyChanged("ListaSezionaliIva"); }
        }

        public Model.Sezionaliiva ItemCorrente
        {
            get { return itemcorrente; }
            set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); }
        }

        /// <summary>
        /// Set by RichiamoEsterno; when true, leaving the edit view closes the whole page instead
        /// of returning to the list.
        /// </summary>
        public bool swRichiamoEsterno
        {
            get { return swrichiamoesterno; }
            set { swrichiamoesterno = value; OnPropertyChanged("swRichiamoEsterno"); }
        }

        public ObservableCollection<Tabelle> ListaRegistriIVA { get; set; }

        public ObservableCollection<Tabelle> ListaTipoCorrispettivi { get; set; }

        public ObservableCollection<Tabelle> ListaTipoSezionale { get; set; }

        public string TipoFiltro
        {
            get { return tipofiltro; }
            set { tipofiltro = value; OnPropertyChanged("TipoFiltro"); }
        }

        public bool swRegistro
        {
            get { return swregistro; }
            set { swregistro = value; OnPropertyChanged("swRegistro"); }
        }

        public ObservableCollection<Model.Causalicontabili> ListaCausaliIncasso { get; set; }

        public ObservableCollection<Model.Causalicontabili> ListaCausaliCorrispettivi { get; set; }

        public bool swCorrispettivi
        {
            get { return swcorrispettivi; }
            set { swcorrispettivi = value; OnPropertyChanged("swCorrispettivi"); }
        }

        public ObservableCollection<Model.Aziendeappaltocommessa> ListaCommesse { get; set; }

        public ObservableCollection<Model.Aziendecantieri> ListaCantieri { get; set; }

        public ObservableCollection<Model.Centricosto> ListaCentriCosto { get; set; }

        /// <summary>
        /// True while the edited record is not yet stored: set by Aggiungi and Duplica, cleared by
        /// Modifica. It disables delete, is passed to the provider's Aggiorna and chooses the edit
        /// view's first focus.
        /// </summary>
        public bool NuovoItem = false;

        public SezionaliivaVVM(SezionaliivaProvider provider)
        {
            this.provider = provider;
            // Lookup lists are read once; only the section list is reloaded on filter changes and
            // on exit.
            ListaRegistriIVA = GestoreTabelle.GetTabelle(107, ValoreNullo.SenzaDescrizione, "I");
            ListaCausaliIncasso = provider.GetCausali("P");
            ListaCausaliCorrispettivi = provider.GetCausali("C");
            ListaCommesse = provider.CaricaCommesse();
            ListaCantieri = provider.CaricaCantieri();
            ListaCentriCosto = provider.CaricaCentriCosto();
            // In both fixed lists a null Codice stands for the not-managed choice;
            // ctrTipoCorrispettivi acts only on A and V.
            ListaTipoCorrispettivi = new ObservableCollection<Tabelle>();
            ListaTipoCorrispettivi.Add(new Tabelle { Codice = null, Descrizione = "Non gestito" });
            ListaTipoCorrispettivi.Add(new Tabelle { Codice = "A", Descrizione = "Aliquota nota" });
            ListaTipoCorrispettivi.Add(new Tabelle { Codice = "V", Descrizione = "Ventilazione" });
            ListaTipoSezionale = new ObservableCollection<Tabelle>();
            ListaTipoSezionale.Add(new Tabelle { Codice = null, Descrizione = "Non gestito" });
            ListaTipoSezionale.Add(new Tabelle { Codice = "FT", Descrizione = "Fattura/Nota credito" });
            ListaTipoSezionale.Add(new Tabelle { Codice = "IP", Descrizione = "Incassi/Pagamenti" });
            TipoFiltro = null;
            LeggiRegistriIVA();
        }

        /// <summary>
        /// Opens a given register and section directly for editing. First throws
        /// InvalidOperationException when no listed row matches, so the loaded list must already
        /// hold it.
        /// </summary>
        public void RichiamoEsterno(int sezionale, string registro)
        {
            swRichiamoEsterno = true;
            Model.Sezionaliiva item = ListaSezionaliIva.First(x => x.RegistroIVA == registro && x.Sezionale == sezionale);
            Modifica(item);
        }

        /// <summary>
        /// Save and duplicate are enabled only when the record is valid and its register plus
        /// section pair is free. A stored record (Id not 0) leaves its own row out of the check. A
        /// new record clashes with any row: a new C/3 while C/3 is listed keeps save disabled.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            bool retVal = ItemCorrente.IsValid;
            if (ItemCorrente.Id != 0)
            {
                if (ListaSezionaliIva.Where(z => z.RegistroIVA == ItemCorrente.RegistroIVA && z.Sezionale == ItemCorrente.Sezionale && z.Id != ItemCorrente.Id).Count() > 0)
                    retVal = false;
            } else {
                if (ListaSezionaliIva.Where(z => z.RegistroIVA == ItemCorrente.RegistroIVA && z.Sezionale == ItemCorrente.Sezionale).Count() > 0)
                    retVal = false;
            }
            return retVal;
        }

        /// <summary>
        /// Delete is offered only for stored records.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            bool retVal = true;
            if (NuovoItem) retVal = false;
            return retVal;
        }

        public void Aggiungi()
        {
            ItemCorrente = new Model.Sezionaliiva();
            NuovoItem = true;
            VediPageGestione();
        }

        public void Modifica(Model.Sezionaliiva item)
        {
            // The copy made by CopiaProprieta keeps the list row unchanged until a save reloads
            // the list; ctrRegistro then sets the flags for its register.
            ItemCorrente = new Model.Sezionaliiva();
            GestioneDB.CopiaProprieta(item, ItemCorrente);
            NuovoItem = false;
            ctrRegistro();
            VediPageGestione();
        }

        public void Cancella()
        {
            // No is the default button. A No answer or a failed provider delete leaves the edit
            // view open.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.Cancella(ItemCorrente)) return;
            EsciPageGestione();
        }

        public void Duplica()
        {
            Model.Sezionaliiva aggiuntasezionaliiva = new Model.Sezionaliiva();
            aggiuntasezionaliiva = (Model.Sezionaliiva)ItemCorrente.Clone();
            // The copy takes the number after the last listed section of the same register, in
            // list order: if that last section is 4, the copy gets 5.
            aggiuntasezionaliiva.Sezionale = ListaSezionaliIva.Where(x => x.RegistroIVA == ItemCorrente.RegistroIVA).Last().Sezionale + 1;
            ItemCorrente = new Model.Sezionaliiva();
            ItemCorrente = aggiuntasezionaliiva;
            // The copy counts as new, and its number box is reopened so the number can be changed
            // before saving.
            NuovoItem = true;
            UCSC.txtSezionale.IsEnabled = true;
        }

        public void Aggiorna()
        {
            // When the provider reports failure, the edit view stays open.
            if (!provider.Aggiorna(ItemCorrente, NuovoItem)) return;
            EsciPageGestione();
        }

        internal void LeggiRegistriIVA()
        {
            // swCorrispettivi is reset to true before each reload.
            swCorrispettivi = true;
            ListaSezionaliIva = provider.GetSezionaliiva(TipoFiltro);
        }

        internal void ctrTipoCorrispettivi()
        {
            // Any other value, including null for not managed, leaves the flags as they are.
            // Ventilation turns swCorrispettivi off and forces day-by-day accounting of receipts
            // on.
            switch (ItemCorrente.TipoSezionaleCorrispettivi)
            {
                case "A":
                    swCorrispettivi = true;
                    break;
                case "V":
                    swCorrispettivi = false;
                    ItemCorrente.swContabilizzazioneGiornoCorrispettivi = true;
                    break;
            }
        }

        internal void ctrRegistro()
        {
            // Only register C enables the register and receipts options, and then the receipts
            // type is checked again.
            if (ItemCorrente.RegistroIVA != "C")
            {
                swRegistro = false;
                swCorrispettivi = false;
            } else {
                swRegistro = true;
                swCorrispettivi = true;
                ctrTipoCorrispettivi();
            }
            // A zero number is replaced: 1 when the register has no listed section, otherwise the
            // last listed one plus one; sections 1 and 2 of register A give 3.
            if (ItemCorrente.Sezionale == 0)
            {
                if (ListaSezionaliIva.Where(x => x.RegistroIVA == ItemCorrente.RegistroIVA).Count() == 0)
                    ItemCorrente.Sezionale = 1;
                else
                    ItemCorrente.Sezionale = ListaSezionaliIva.Where(x => x.RegistroIVA == ItemCorrente.RegistroIVA).Last().Sezionale + 1;
            }
        }

        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere)
        {
            Model.Aziendeappaltocommessa commessa = new Model.Aziendeappaltocommessa();
            // The check applies only when both job and site are set and non-zero. The site must
            // then equal the job's Cantiere: job 7 with site 3 passes only if that job's Cantiere
            // is 3.
            if (!FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !FunzioniNumeriche.IsNullOrZero(idcantiere))
            {
                commessa = ListaCommesse.First(x => x.Id == idappaltocommessa);
                if (idcantiere != commessa.Cantiere) return false;
            }
            return true;
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public void EsciPageGestione()
        {
            // An external call closes the page. Otherwise the list is reloaded, the previous view
            // comes back and the commands built by VediPageGestione are disposed.
            if (!swRichiamoEsterno)
            {
                ListaSezionaliIva = provider.GetSezionaliiva(TipoFiltro);
                InfoPage.EsciPage(ListaUC);
                AggiornaCommand.Dispose();
                CancellaCommand.Dispose();
            } else InfoGlobali.ChiudiPagina("Sezionaliiva");            
        }

        public void VediPageGestione()
        {
            InfoPage.VediPage<UCSezionaliivaGestione>(ListaUC, this);
            // The commands are rebuilt each time the edit view opens because EsciPageGestione
            // disposes them. Duplicate uses the same enabling rule as save.
            DuplicaCommand = new DelegateCommand(o => Duplica(), o => AbilitaAggiornaCommand());
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
        }
    }
}
