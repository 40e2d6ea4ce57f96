/*
 * Manages the editing of the lines of one return section (ModelloRedditi), their rows for each
 * fiscal year, and the links between a line and accounting data. Lines are read from
 * ListaVociRedditi, filtered into ElencoVoci, and edited through VoceCorrente and
 * VoceCorrenteEsercizio. When a save or delete of those succeeds through provider, both are reset
 * to blank objects. NumeroCifre and UltimoProgressivo are shared by saving and by new lines, so a
 * new line is offered the position one step past the last saved one. Links follow the same pattern
 * with ElencoRaccordi and ItemRaccordo, and TipoRaccordo decides which panel fills
 * UCDR.grdRaccordo.
 */
using DichiarazioneRedditi.Model;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;
using Libreria;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using Controlli;
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria.GestioneTabelle;
using System.Runtime.CompilerServices;
using System.Runtime.Remoting;

namespace DichiarazioneRedditi.VVModel
{
    public partial class DichiarazioneRedditiVVM: INotifyPropertyChanged
    {
        #region [ METODI ]

        /// <summary>
        /// Rebuilds ElencoVoci from the full list for the current section and resets the position
        /// counters. Nothing happens while ListaVociRedditi is null.
        /// </summary>
        internal void CaricaVociModello()
        {
            if (this.ListaVociRedditi != null)
            {
                // Only lines whose Quadro equals ModelloRedditi are shown.
                this.ElencoVoci = new ObservableCollection<Vociredditi>(this.ListaVociRedditi.Where(x => x.Quadro == ModelloRedditi));
                foreach (Vociredditi item in this.ElencoVoci)
                {
                    // Each line carries one row per fiscal year. The positions of the current
                    // year's row are copied onto the line so the list can be sorted and shown by
                    // them. If a line has no row for this year, bridator positions from earlier are
                    // kept.
                    foreach(Vociredditiesercizio i in item.ListaEsercizi.Where(x => x.Esercizio == this.Esercizio))
                    {
                        item.PosizioneRigoImporto = i.PosizioneRigoImporto;
                        item.PosizioneRigoImposta = i.PosizioneRigoImposta;
                    }
                }
                // Sorting comes after the copy loop, so the order follows the current year's
                // positions.
                this.ElencoVoci = new ObservableCollection<Vociredditi>(this.ElencoVoci.OrderBy(x=>x.PosizioneRigoImporto));
                // After a reload, the first new line is offered position 0 + 10 = 10 (see
                // NuovaVoce).
                NumeroCifre = 10;
                UltimoProgressivo = 0;
            }
        }

        /// <summary>
        /// Makes the clicked line current by looking up the instance held in ElencoVoci. First
        /// throws if no line there has the same Id.
        /// </summary>
        public void ModificaVoce(Vociredditi item)
        {
            VoceCorrente = new Vociredditi();
            VoceCorrente = this.ElencoVoci.First(x => x.Id == item.Id);
            // The year row is read from the passed item's own ListaEsercizi.
            VoceCorrenteEsercizio = item.ListaEsercizi.FirstOrDefault(x => x.Esercizio == this.Esercizio);
            // A line with no row for the current year gets a blank one. Bridator Id 0 makes
            // AggiornaVoce fill in the keys and add it.
            if (VoceCorrenteEsercizio == null) VoceCorrenteEsercizio = new Vociredditiesercizio();
        }

        /// <summary>
        /// Prepares an unsaved line and year row; both have Id 0, so AggiornaVoce will treat them
        /// as new.
        /// </summary>
        public void NuovaVoce()
        {
            VoceCorrente = new Vociredditi();
            VoceCorrente.Quadro = ModelloRedditi;
            VoceCorrente.NumeroCifre = NumeroCifre;
            VoceCorrenteEsercizio = new Vociredditiesercizio();
            VoceCorrenteEsercizio.Quadro = ModelloRedditi;
            // The proposed position is one step past the last saved line. For example, after
            // saving a line at 30 with NumeroCifre 10, the new one is offered 40.
            VoceCorrenteEsercizio.PosizioneRigoImporto = UltimoProgressivo + NumeroCifre;
            VoceCorrente.ListaEsercizi = new ObservableCollection<Vociredditiesercizio>();
            // Moves keyboard focus to the description box of the editing control.
            UCDR.txtDescrizioneVoce.Focus();
        }

        /// <summary>
        /// Saves the line first and then its year row, because a new year row needs the line's Id
        /// as its IdVoceReddito. If either save reports failure, the method stops and leaves the
        /// current objects as they are.
        /// </summary>
        public void AggiornaVoce()
        {
            // Aggiorno la tabella delle voci del quadro
            VoceCorrente.PosizioneRigoImporto = VoceCorrenteEsercizio.PosizioneRigoImporto;
            VoceCorrente.PosizioneRigoImposta = VoceCorrenteEsercizio.PosizioneRigoImposta;
            // A new line is added to both lists before it is saved, so it stays in them even if
            // the save fails.
            if (VoceCorrente.Id == 0)
            {
                this.ListaVociRedditi.Add(VoceCorrente);
                this.ElencoVoci.Add(VoceCorrente);
            }
            if (!this.provider.AggiornaVoce(VoceCorrente)) return;
            //Aggiorno la tabella dei dettagli
            if (VoceCorrenteEsercizio.Id==0)
            {
                // The key is taken from VoceCorrente after its save, which links the new row to
                // the stored line.
                VoceCorrenteEsercizio.IdVoceReddito = VoceCorrente.Id;
                VoceCorrenteEsercizio.Esercizio = Esercizio;
                VoceCorrenteEsercizio.Quadro = ModelloRedditi;
                VoceCorrente.ListaEsercizi.Add(VoceCorrenteEsercizio);
            }
            if (!this.provider.AggiornaVoceEsercizio(VoceCorrenteEsercizio)) return;
            // Remembers the step and the last position so the next NuovaVoce or CalcoloRigo
            // continues from here.
            NumeroCifre = VoceCorrente.NumeroCifre;
            UltimoProgressivo = VoceCorrenteEsercizio.PosizioneRigoImporto;
            VoceCorrente = new Vociredditi();
            VoceCorrenteEsercizio = new Vociredditiesercizio();
        }

        /// <summary>
        /// Removes the line from both lists only when provider reports the delete succeeded.
        /// </summary>
        public void CancellaVoce()
        {
            if (this.provider.CancellaVoce(VoceCorrente))
            {
                this.ListaVociRedditi.Remove(VoceCorrente);
                this.ElencoVoci.Remove(VoceCorrente);
                VoceCorrente = new Vociredditi();
                VoceCorrenteEsercizio = new Vociredditiesercizio();
            }

        }

        /// <summary>
        /// Proposes the next position for the row being edited, using the same rule as NuovaVoce:
        /// last saved position plus NumeroCifre.
        /// </summary>
        internal void CalcoloRigo()
        {
            this.VoceCorrenteEsercizio.PosizioneRigoImporto = this.UltimoProgressivo + NumeroCifre;
        }

        #region [ IMPORT-DUPLICAZIONI ]
        /// <summary>
        /// Replaces the current section's lines with copies of the lines of another section, whose
        /// code the user types in.
        /// </summary>
        public void ImportVoci()
        {
            Controlli.TipoTexbox tipoTextTipoModello = new Controlli.TipoTexbox();
            InputBox ib = new InputBox("Modello", tipoTextTipoModello, 10);
            ib.ShowDialog();
            // Returns if the dialog is cancelled or the code is empty, before anything is deleted.
            if (ib.DialogResult == false || string.IsNullOrEmpty(ib.ValoreStringa)) return;

            // Deletes every line of the current section from storage and from the master list.
            // Removing from ListaVociRedditi is allowed here because the loop runs over
            // ElencoVoci.
            foreach (Vociredditi item in ElencoVoci)
            {
                provider.CancellaVoce(item);
                ListaVociRedditi.Remove(item);
            }

            // ElencoVoci is reused to hold the source section's lines while they are copied.
            ElencoVoci = new ObservableCollection<Vociredditi>(ListaVociRedditi.Where(x => x.Quadro == ib.ValoreStringa).OrderBy(x=>x.PosizioneRigoImporto));
            
            foreach (Vociredditi item in ElencoVoci)
            {
                Vociredditi newItem = new Vociredditi();
                GestioneDB.CopiaProprieta(item, newItem);
                // Id 0 and the current Quadro make each copy a new line of this section rather
                // than an overwrite of the source.
                newItem.Id = 0;
                newItem.Quadro = ModelloRedditi;
                provider.AggiornaVoce(newItem);
                foreach(Vociredditiesercizio k in item.ListaEsercizi)
                {
                    Vociredditiesercizio newEserItem = new Vociredditiesercizio();
                    GestioneDB.CopiaProprieta(k, newEserItem);
                    newEserItem.Id = 0;
                    // Each year row is re-keyed to the copy's Id, which is read after the copy is
                    // saved.
                    newEserItem.IdVoceReddito = newItem.Id;
                    provider.AggiornaVoceEsercizio(newEserItem);
                }
            }            
            // The copies were saved but never added to memory, so the data is reloaded and the
            // view rebuilt.
            ListaVociRedditi = provider.LeggiVoci();
            CaricaVociModello();
        }

        /// <summary>
        /// For every shown line, replaces the current year's rows with copies of the previous
        /// year's rows, after the user confirms.
        /// </summary>
        public void DuplicaAnno()
        {
            if (MessageBox.Show("Conferma la duplicazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // For fiscal year N, the source is year N - 1.
            int annoprecedente = Esercizio - 1;

            foreach (Vociredditi item in ElencoVoci)
            {
                // The delete works from the in-memory rows. A line with no row in the previous
                // year ends up with no row for the current year.
                foreach(Vociredditiesercizio i in item.ListaEsercizi.Where(x=>x.Esercizio== Esercizio))
                {
                    provider.CancellaVoceEsercizio(i);
                }
                foreach(Vociredditiesercizio i in item.ListaEsercizi.Where(x => x.Esercizio == annoprecedente))
                {
                    Vociredditiesercizio newEserItem = new Vociredditiesercizio();
                    GestioneDB.CopiaProprieta(i, newEserItem);
                    newEserItem.Id = 0;
                    // Copies keep the line key and take the current year with Id 0, so they are
                    // stored as new rows.
                    newEserItem.Esercizio = Esercizio;
                    provider.AggiornaVoceEsercizio(newEserItem);
                } 
            }
            // ListaEsercizi was not changed in memory, so everything is reloaded before the view
            // is rebuilt.
            ListaVociRedditi = provider.LeggiVoci();
            CaricaVociModello();
            MessageBox.Show("Fine duplicazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        #endregion

        #region [ RACCORDI ]

        /// <summary>
        /// Same filter and sort as CaricaVociModello, but without copying year positions or
        /// resetting the counters, so the sort uses whatever positions the lines already hold.
        /// </summary>
        internal void CaricaVociModelloRaccordo()
        {
            if (ListaVociRedditi != null) this.ElencoVoci = new ObservableCollection<Vociredditi>(this.ListaVociRedditi.Where(x => x.Quadro == ModelloRedditi).OrderBy(x=>x.PosizioneRigoImporto));
        }

        /// <summary>
        /// Makes the line current and loads its links, filling each link's display text from the
        /// lookup lists.
        /// </summary>
        public void ModificaRaccordo(Vociredditi item)
        {
            VoceCorrente = new Vociredditi();
            VoceCorrente = this.ElencoVoci.First(x => x.Id == item.Id);
            ElencoRaccordi = new ObservableCollection<Raccordoredditi>(ListaRaccordi.Where(x => x.IdVoceReddito == VoceCorrente.Id));
            foreach(var raccordo in ElencoRaccordi)
            {
                // Only the first key that is set is resolved, in the order ledger account,
                // activity, taxonomy. First throws if the id is missing from its lookup list.
                if (!raccordo.IdSchedaContabile.IsNullOrZero()) raccordo.Sottoconto = this.ListaSottoconti.First(x => x.Id == raccordo.IdSchedaContabile).Descrizione;
                else if (!raccordo.IdSettoreAttivita.IsNullOrZero()) raccordo.Attivita = ListaSettoriAttivita.First(x => x.Id == raccordo.IdSettoreAttivita).Codice;
                else if (!raccordo.IdTassonomiaBilanci.IsNullOrZero()) raccordo.BilancioCee = this.ListaTassonomie.First(x => x.Id == raccordo.IdTassonomiaBilanci).CodiceCompleto;
            }
        }

        /// <summary>
        /// Selects a link and derives its type from the first field that is set: VAT code, then
        /// activity, then account, then taxonomy. If none is set, TipoRaccordo keeps its previous
        /// value.
        /// </summary>
        public void RichiamoRaccordo(Raccordoredditi item)
        {
            ItemRaccordo = ElencoRaccordi.First(x => x.Id == item.Id);
            if (!string.IsNullOrEmpty(ItemRaccordo.CodiceIva))
                TipoRaccordo = "IVA";
            else if (!ItemRaccordo.IdSettoreAttivita.IsNullOrZero())
                TipoRaccordo= "ATT";
            else if (!ItemRaccordo.IdSchedaContabile.IsNullOrZero())
                TipoRaccordo = "PCO";
            else if (!ItemRaccordo.IdTassonomiaBilanci.IsNullOrZero())
            {
                TipoRaccordo = "CEE";
                // Finds the link's taxonomy entry, takes its Tassonomia code, and stores the Id of
                // the bilancio type with that Codice. CaricaListaCEE needs this Id.
                IdTassonomia = ListaTipoBilancio.First(x => x.Codice == ListaTassonomie.First(y => y.Id == ItemRaccordo.IdTassonomiaBilanci).Tassonomia).Id;
            }
        }

        /// <summary>
        /// Swaps the panel in grdRaccordo for the selected type, giving each panel this object. An
        /// unknown type leaves the old panel in place.
        /// </summary>
        public void RichiamoTipoRaccordo()
        {
            switch (TipoRaccordo)
            {
                case "IVA":
                    { 
                        // VAT and activity links always use operation "+" and amount type "S".
                        ItemRaccordo.TipoOperazione = "+";
                        ItemRaccordo.TipoImportoPianoconti = "S";
                        UCDR.grdRaccordo.Children.Clear();
                        UCDRCI = new UCDichiarazioneRedditiCodiciivaRaccordi(this);
                        UCDR.grdRaccordo.Children.Add(UCDRCI);
                        break;
                    }
                case "ATT":
                    { 
                        ItemRaccordo.TipoOperazione = "+";
                        ItemRaccordo.TipoImportoPianoconti = "S";
                        UCDR.grdRaccordo.Children.Clear();
                        UCDRAT = new UCDichiarazioneRedditiAttivitaRaccordi(this);
                        UCDR.grdRaccordo.Children.Add(UCDRAT);
                        break;
                    }
                case "PCO":
                    { 
                        UCDR.grdRaccordo.Children.Clear();
                        UCDRSC = new UCDichiarazioneRedditiPcoRaccordi(this);
                        UCDR.grdRaccordo.Children.Add(UCDRSC);
                        break;
                    }
                case "CEE":
                    { 
                        UCDR.grdRaccordo.Children.Clear();
                        UCDRCE = new UCDichiarazioneRedditiCeeRaccordi(this);
                        UCDR.grdRaccordo.Children.Add(UCDRCE);
                        break;
                    }
            }
        }

        /// <summary>
        /// Fills the CEE combo with the entries of the chosen taxonomy type, with a blank entry
        /// first so the combo can show no selection. A link with no taxonomy gets an empty list.
        /// </summary>
        internal void CaricaListaCEE()
        {
            Tassonomiabilanci tass = new Tassonomiabilanci();
            ListaCee = new ObservableCollection<Tassonomiabilanci>();
            if (ItemRaccordo.IdTassonomiaBilanci != 0)
            {
                // Entries with a null Tipo are left out.
                ListaCee = new ObservableCollection<Tassonomiabilanci>(ListaTassonomie.Where(x => x.Tassonomia == ListaTipoBilancio.First(y => y.Id == IdTassonomia).Codice && x.Tipo != null));
                ListaCee.Insert(0,tass);
            }
            // Needs the CEE panel to be already created by RichiamoTipoRaccordo, since UCDRCE is
            // used directly.
            this.UCDRCE.cmbCee.ItemsSource = ListaCee;
        }

        /// <summary>
        /// Starts a new link for VoceCorrente, so a line must have been selected through
        /// ModificaRaccordo first.
        /// </summary>
        public void NuovoRaccordo()
        {
            ItemRaccordo = new Raccordoredditi();
            ItemRaccordo.IdVoceReddito = VoceCorrente.Id;
            UCDR.cbxTipoRaccordo.Focus();
        }

        /// <summary>
        /// Sets the fixed values and display text for the link's type, then saves it. Lookups use
        /// First and throw if the chosen id is not in its list.
        /// </summary>
        public void AggiornaRaccordo()
        {
            switch (TipoRaccordo)
            {
                case "IVA": 
                    { 
                        ItemRaccordo.TipoOperazione = "+";
                        ItemRaccordo.TipoImportoPianoconti = "S";
                        break;
                    }
                case "ATT": 
                    { 
                        ItemRaccordo.TipoOperazione = "+";
                        ItemRaccordo.TipoImportoPianoconti = "S";
                        ItemRaccordo.Attivita = ListaSettoriAttivita.First(x => x.Id == ItemRaccordo.IdSettoreAttivita).Codice;
                        break;
                    }
                case "PCO": 
                    {
                        ItemRaccordo.Sottoconto = ListaSottoconti.First(x => x.Id == ItemRaccordo.IdSchedaContabile).Descrizione;
                        break; 
                    }
                case "CEE": 
                    {
                        ItemRaccordo.BilancioCee = ListaTassonomie.First(x => x.Id == ItemRaccordo.IdTassonomiaBilanci).CodiceCompleto;
                        break; 
                    }
            }
            // A new link is shown in the list before the save, so it stays there even if the save
            // fails.
            if (ItemRaccordo.Id == 0) ElencoRaccordi.Add(ItemRaccordo); 
            if (!provider.AggiornaRaccordo(ItemRaccordo)) return;
            ItemRaccordo = new Raccordoredditi();
        }

        /// <summary>
        /// Deletes the selected link after confirmation and, on success, removes it from the shown
        /// list.
        /// </summary>
        public void CancellaRaccordo()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaRaccordo(ItemRaccordo)) return;
            // Fetches the object the list itself holds, matched by Id, so Remove gets that
            // instance.
            ItemRaccordo = ElencoRaccordi.First(x => x.Id == ItemRaccordo.Id);
            ElencoRaccordi.Remove(ItemRaccordo);
            ItemRaccordo = new Raccordoredditi();
        }
        #endregion
        #endregion

        #region Proprietà Modificate
        /// <summary>
        /// Proprietà per il binding con il controllo.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            // With no subscribers the event is null and nothing is raised.
            if (this.PropertyChanged != null) this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion
    }
}
