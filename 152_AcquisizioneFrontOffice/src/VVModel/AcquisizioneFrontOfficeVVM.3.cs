/*
 * Manages mapping records (Raccordihotel) and their document and movement rows for a view-model.
 * It shows or hides the format panels, checks that a site belongs to a contract, and saves,
 * deletes and copies mappings through provider. It also decides when the save and delete commands
 * for documents and movements are enabled. The methods share RaccordoCorrente,
 * RaccordoDocumentoCorrente, RaccordoMovimentoCorrente and the lookup lists used to turn ids into
 * codes and descriptions. Those lookups use First, so an id that is set but absent from its list
 * throws. When a mapping is copied, its child rows are saved after the mapping itself and take the
 * Id read after that save.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using AcquisizioneFrontOffice.DataAccess;
using AcquisizioneFrontOffice.Model;
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaContabilita.Model;
using System.ComponentModel;
using System.Windows;
using LibreriaMagazzino.Model;
using Panel = System.Windows.Controls.Panel;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Does nothing when there is no current mapping. Otherwise it hides the three format
        /// panels, then shows at most one, chosen by Tracciato. For example, "BP" leaves only the
        /// BP panel visible, and an unlisted format leaves all three hidden.
        /// </summary>
        internal void UCTS()
        {
            if (RaccordoCorrente != null)
            {
                // Hidden rather than Collapsed, so in WPF the hidden panels still keep their
                // layout space.
                swSigla = Visibility.Hidden;
                swDatiTeamSystem = Visibility.Hidden;
                swDatiBP = Visibility.Hidden;
                switch (RaccordoCorrente.Tracciato)
                {
                    case "ZENRELOR":
                        // The label text is set only for ZENRELOR and TS, so BP and SI keep
                        // whatever text the label had before.
                        UCAFORR.lblAttivita.Content = "Codice attivita";
                        // The ZENRELOR format does not use the collection fields, so they are cleared
                        // here. Otherwise values kept from an earlier format would stay on the
                        // record.
                        RaccordoCorrente.TSCausaleIncasso = null;
                        RaccordoCorrente.TSDescrizioneIncasso = null;
                        break;
                    case "TS":
                        swDatiTeamSystem = Visibility.Visible;
                        UCAFORR.lblAttivita.Content = "Codice azienda";
                        break;
                    case "BP":
                        swDatiBP = Visibility.Visible;
                        break;
                    case "SI":
                        swSigla = Visibility.Visible;
                        break;
                }
            }
        }

        /// <summary>
        /// Returns false after a stop message only when both ids are non-zero and the site differs
        /// from the contract's Cantiere. For example, contract 5 with Cantiere 12 passes for site
        /// 12 and fails for site 13. A null or zero id skips the check and returns true.
        /// </summary>
        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere)
        {
            Aziendeappaltocommessa appaltocommessa = new Aziendeappaltocommessa();
            if (!FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !FunzioniNumeriche.IsNullOrZero(idcantiere))
            {
                // First throws if the contract id is not in ListaCommesse.
                appaltocommessa = ListaCommesse.First(x => x.Id == idappaltocommessa);
                if (idcantiere != appaltocommessa.Cantiere)
                {
                    MessageBox.Show("Cantiere non appartenente all'appalto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return false;
                }
            }

            return true;
        }
        
        /// <summary>
        /// Saves the current mapping, then fills its display codes. When swStessoDB is true the
        /// codes come from the lookup lists by id; otherwise they are copied from the typed code
        /// fields.
        /// </summary>
        public void AggiornaRaccordo()
        {
            provider.AggiornaRaccordo(RaccordoCorrente);
            if (RaccordoCorrente.swStessoDB == true)
            {
                // Each lookup runs only for a non-zero id, and that id must exist in bridator list.
                if(!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.IdAppaltoCommessa))
                    RaccordoCorrente.AppaltoCommessa = ListaCommesse.First(x => x.Id == RaccordoCorrente.IdAppaltoCommessa).Codice;
                if (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.IdCantiere))
                    RaccordoCorrente.Cantiere = ListaCantieri.First(x => x.Id == RaccordoCorrente.IdCantiere).Codice;
                if (!FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.IdCentroCosto))
                    RaccordoCorrente.CentroCosto = ListaCentriCosto.First(x => x.Id == RaccordoCorrente.IdCentroCosto).Codice;
            }
            else
            {
                // These assignments run after provider.AggiornaRaccordo has already been called
                // with the record.
                RaccordoCorrente.AppaltoCommessa = RaccordoCorrente.CodiceAppaltoCommessa;
                RaccordoCorrente.Cantiere = RaccordoCorrente.CodiceCantiere;
                RaccordoCorrente.CentroCosto = RaccordoCorrente.CodiceCentroCosto;
            }
        }
        
        /// <summary>
        /// The confirmation defaults to No, and any answer other than Yes leaves everything
        /// unchanged.
        /// </summary>
        public void CancellaRaccordo()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                    MessageBoxResult.No) != MessageBoxResult.Yes) 
                return;
            // Deletes from storage first, then from ListaRaccordi, then clears the selection and
            // empties the edit panel, so RaccordoCorrente is still set for the first two steps.
            provider.CancellaRaccordo(RaccordoCorrente);
            ListaRaccordi.Remove(RaccordoCorrente);
            RaccordoCorrente = null;
            FrameGestione.Children.Clear();
        }

        /// <summary>
        /// Copies the current mapping, with bridator documents and movements, under a new code. Nothing
        /// happens if the input is empty or the code is already in use.
        /// </summary>
        public void DuplicaRaccordo()
        {
            InputBox ib = new InputBox("Nuovo codice", TipoTexbox.TextBoxAlwaysNumeric, 2);
            ib.ShowDialog();
            // An empty value ends the method without making a copy.
            if (!string.IsNullOrEmpty(ib.Valore.ToString()))
            {
                // Converts the entered text to the new code; for example, "7" gives code 7.
                Int32 codice = Convert.ToInt32(ib.Valore);
                // The code is checked only against the mappings already in ListaRaccordi, and an
                // existing code stops the copy silently.
                if (ListaRaccordi.FirstOrDefault(x => x.Codice == codice) == null)
                {
                    Raccordihotel raccconf = new Raccordihotel();
                    // CopiaProprieta fills the new record from the current one, and the lines
                    // below then overwrite the child lists, the code and the Id.
                    Libreria.GestioneDB.CopiaProprieta(RaccordoCorrente, raccconf);
                    // The copy gets new collections, so it never shares bridator lists with the source
                    // record.
                    raccconf.ListaDocumenti = new ObservableCollection<Raccordihoteldocumenti>();
                    raccconf.ListaMovimenti = new ObservableCollection<Raccordihotelmovimenti>();
                    raccconf.Codice = codice;
                    // Id is reset so the copy does not carry the source's Id into the save.
                    raccconf.Id = 0;

                    // The mapping is saved before its children because each copied row reads
                    // raccconf.Id right after this call.
                    provider.AggiornaRaccordo(raccconf);

                    foreach (Raccordihoteldocumenti rhd in RaccordoCorrente.ListaDocumenti)
                    {
                        Raccordihoteldocumenti raccdocconf = new Raccordihoteldocumenti();
                        Libreria.GestioneDB.CopiaProprieta(rhd, raccdocconf);

                        // Links the copied document to the new mapping instead of the source
                        // mapping.
                        raccdocconf.IdRaccordoHotel = raccconf.Id;
                        raccdocconf.Id = 0;

                        provider.AggiornaDocumento(raccdocconf);

                        // Goes into the copy's own list, so the source's ListaDocumenti is left
                        // unchanged.
                        raccconf.ListaDocumenti.Add(raccdocconf);
                    }

                    // Movements follow the same steps as documents: copy the properties, set the
                    // new parent Id, reset Id, save, then add to the copy's list.
                    foreach (Raccordihotelmovimenti rhd in RaccordoCorrente.ListaMovimenti)
                    {
                        Raccordihotelmovimenti raccdocconf = new Raccordihotelmovimenti();
                        Libreria.GestioneDB.CopiaProprieta(rhd, raccdocconf);

                        raccdocconf.IdRaccordoHotel = raccconf.Id;
                        raccdocconf.Id = 0;

                        provider.AggiornaMovimento(raccdocconf);

                        raccconf.ListaMovimenti.Add(raccdocconf);
                    }

                    // The copy is shown in the list and opened for editing with ModificaRaccordo.
                    ListaRaccordi.Add(raccconf);
                    ModificaRaccordo(raccconf);
                }
            }
        }
        
        /// <summary>
        /// Enables saving a document only when it is valid and bridator key is unique within the
        /// mapping. The entry being edited is left out of the check by bridator Id.
        /// </summary>
        private bool AbilitaAggiornaDocumentoCommand()
        {
            bool valida = true;
            
            // With no current mapping or document the command is disabled.
            if ((RaccordoDocumentoCorrente == null) || (RaccordoCorrente == null)) valida = false;
            else
            {        
                RaccordoDocumentoCorrente.IsDuplicate = false;

                var duplicati = 0;
                // The key depends on swEsportaContabilita: IdCausaleContabile when it is true,
                // otherwise CodiceDocumento. For example, another entry with the same
                // CodiceDocumento and a different Id makes duplicati 1.
                if (RaccordoCorrente.swEsportaContabilita == true)
                    duplicati = RaccordoCorrente.ListaDocumenti.Where(x => (x.IdCausaleContabile == RaccordoDocumentoCorrente.IdCausaleContabile) && (x.Id != RaccordoDocumentoCorrente.Id)).Count();
                else
                    duplicati = RaccordoCorrente.ListaDocumenti.Where(x => (x.CodiceDocumento == RaccordoDocumentoCorrente.CodiceDocumento) && (x.Id != RaccordoDocumentoCorrente.Id)).Count();

                // The check starts from IsValid, and the checks below can only turn it to false,
                // never back to true.
                valida = RaccordoDocumentoCorrente.IsValid;
                if (duplicati != 0)
                {
                    valida = false;
                    RaccordoDocumentoCorrente.IsDuplicate = true;
                }
                else
                {
                    RaccordoDocumentoCorrente.IsDuplicate = false;
                }

                // Needs either a non-zero IdCausaleContabile or a non-empty CausaleContabile; for
                // example, id 0 with the text "V01" passes this check.
                if ((RaccordoDocumentoCorrente.IdCausaleContabile == null || RaccordoDocumentoCorrente.IdCausaleContabile == 0) && string.IsNullOrEmpty(RaccordoDocumentoCorrente.CausaleContabile)) 
                    valida = false;
            }
            
            return valida;
        }
        
        private bool AbilitaCancellaDocumentoCommand()
        {
            bool valida = true;
            
            // Deleting needs a current document with a non-zero Id.
            if ((RaccordoDocumentoCorrente == null) || (RaccordoDocumentoCorrente.Id == 0)) valida = false;
            
            return valida;
        }
        
        internal void NuovoDocumento()
        {
            // The new row is linked to the current mapping and added to ListaDocumenti straight
            // away, before it is saved.
            RaccordoDocumentoCorrente = new Raccordihoteldocumenti();
            RaccordoDocumentoCorrente.IdRaccordoHotel = RaccordoCorrente.Id;
            // When swEsportaContabilita is true, CodiceDocumento is fixed to "TS" and focus goes
            // to the causale text box instead of the document combo.
            if (RaccordoCorrente.swEsportaContabilita == true) RaccordoDocumentoCorrente.CodiceDocumento = "TS";
            RaccordoCorrente.ListaDocumenti.Add(RaccordoDocumentoCorrente);

            RichiamoAcquisizioneDocumenti();
            if (RaccordoCorrente.swEsportaContabilita == true) UCAFORRDIC.txtCausale.Focus(); else UCAFORRD.cmbDocumento.Focus();
        }
        
        public void AggiornaDocumento()
        {
            // In the same-DB or export case, Causale is looked up by IdCausaleContabile, and First
            // throws if that id is missing from ListaCausaliContabili. Otherwise the typed
            // CausaleContabile is used.
            if ((RaccordoCorrente.swStessoDB == true) || (RaccordoCorrente.swEsportaContabilita == true))
                RaccordoDocumentoCorrente.Causale = ListaCausaliContabili.First(x => x.Id == RaccordoDocumentoCorrente.IdCausaleContabile).Codice;
            else
                RaccordoDocumentoCorrente.Causale = RaccordoDocumentoCorrente.CausaleContabile;
            
            // Outside export mode, CodiceDocumento must exist in ListaDocumentiHtl or First
            // throws.
            if(RaccordoCorrente.swEsportaContabilita == true) RaccordoDocumentoCorrente.DescrizioneDocumento = "TS";
            else RaccordoDocumentoCorrente.DescrizioneDocumento = ListaDocumentiHtl.First(x => x.Codice == RaccordoDocumentoCorrente.CodiceDocumento).Descrizione;
            // DescrizioneCausale is looked up only for a non-zero id, unlike the Causale lookup
            // above.
            if(!FunzioniNumeriche.IsNullOrZero(RaccordoDocumentoCorrente.IdCausaleContabile)) 
                RaccordoDocumentoCorrente.DescrizioneCausale = ListaCausaliContabili.First(x => x.Id == RaccordoDocumentoCorrente.IdCausaleContabile).Descrizione;
            
            provider.AggiornaDocumento(RaccordoDocumentoCorrente);
        }
        
        internal void ModificaDocumento(Raccordihoteldocumenti rhd)
        {
            RaccordoDocumentoCorrente = new Raccordihoteldocumenti();
            RaccordoDocumentoCorrente = rhd;
            
            RichiamoAcquisizioneDocumenti();
            // Unlike NuovoDocumento, focus always goes to the document combo whatever
            // swEsportaContabilita is.
            UCAFORRD.cmbDocumento.Focus();
        }
        
        public void CancellaDocumento()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) != MessageBoxResult.Yes) return;

            // Uses the same order as CancellaRaccordo: storage first, then the list, then clearing
            // the selection.
            provider.CancellaDocumento(RaccordoDocumentoCorrente);
            RaccordoCorrente.ListaDocumenti.Remove(RaccordoDocumentoCorrente);
            RaccordoDocumentoCorrente = null;
        }
        
        /// <summary>
        /// Each case resets IsDuplicate and counts rows with the same type, equal key fields and a
        /// different Id. It then requires a mapping link, a Tipo and the fields that type needs.
        /// </summary>
        private bool AbilitaAggiornaMovimentoCommand()
        {
            bool valida = true;
            
            // A null current mapping or movement disables the command.
            if ((RaccordoMovimentoCorrente == null) || (RaccordoCorrente == null)) valida = false;
            else
            {        
                var duplicati = 0;
                // Each movement type has bridator own uniqueness key and bridator own required fields. A
                // type not listed here leaves the command enabled.
                switch (TipoMovimentoFiltro)
                {
                    // Type A is keyed on IdArticolo, TipoRicavo and Pasto, and IdArticolo is
                    // required. For example, a second A row with the same article, TipoRicavo and
                    // Pasto gives duplicati 1 and IsDuplicate true.
                    case "A":
                        RaccordoMovimentoCorrente.IsDuplicate = false;
                        duplicati = RaccordoCorrente.ListaMovimenti.Where(x => (x.Tipo == "A") && (x.IdArticolo == RaccordoMovimentoCorrente.IdArticolo) && (x.TipoRicavo == RaccordoMovimentoCorrente.TipoRicavo) && (x.Pasto == RaccordoMovimentoCorrente.Pasto) && (x.Id != RaccordoMovimentoCorrente.Id)).Count();
                        valida = true;
                        // In every case, an IdRaccordoHotel of 0 or an empty Tipo disables saving.
                        if (RaccordoMovimentoCorrente.IdRaccordoHotel == 0 || string.IsNullOrEmpty(RaccordoMovimentoCorrente.Tipo)) valida = false;
                        if (duplicati != 0)
                        {
                            valida = false;
                            RaccordoMovimentoCorrente.IsDuplicate = true;
                        }
                        else
                        {
                            RaccordoMovimentoCorrente.IsDuplicate = false;
                        }
                        if (FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.IdArticolo)) valida = false;
                        break;

                    // Type R is keyed on IdReparto, IdGruppoMerceologico, Piano, TipoRicavo and
                    // Pasto, and only IdReparto is required.
                    case "R":
                        RaccordoMovimentoCorrente.IsDuplicate = false;
                        duplicati = RaccordoCorrente.ListaMovimenti.Where(x => (x.Tipo == "R") && (x.IdReparto == RaccordoMovimentoCorrente.IdReparto) && (x.IdGruppoMerceologico == RaccordoMovimentoCorrente.IdGruppoMerceologico) && (x.Piano == RaccordoMovimentoCorrente.Piano) && (x.TipoRicavo == RaccordoMovimentoCorrente.TipoRicavo) && (x.Pasto == RaccordoMovimentoCorrente.Pasto) && (x.Id != RaccordoMovimentoCorrente.Id)).Count();
                        valida = true;
                        if (RaccordoMovimentoCorrente.IdRaccordoHotel == 0 || string.IsNullOrEmpty(RaccordoMovimentoCorrente.Tipo)) valida = false;
                        if (duplicati != 0)
                        {
                            valida = false;
                            RaccordoMovimentoCorrente.IsDuplicate = true;
                        }
                        else
                        {
                            RaccordoMovimentoCorrente.IsDuplicate = false;
                        }
                        if (FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.IdReparto)) valida = false;
                        break;

                    // Type S is keyed on IdRisorse, IdArticolo, IdGruppoMerceologico, TipoRicavo
                    // and Pasto.
                    case "S":
                        RaccordoMovimentoCorrente.IsDuplicate = false;
                        duplicati = RaccordoCorrente.ListaMovimenti.Where(x => (x.Tipo == "S") && (x.IdRisorse == RaccordoMovimentoCorrente.IdRisorse) && (x.IdArticolo == RaccordoMovimentoCorrente.IdArticolo) && (x.IdGruppoMerceologico == RaccordoMovimentoCorrente.IdGruppoMerceologico) && (x.TipoRicavo == RaccordoMovimentoCorrente.TipoRicavo) && (x.Pasto == RaccordoMovimentoCorrente.Pasto) && (x.Id != RaccordoMovimentoCorrente.Id)).Count();
                        valida = true;
                        if (RaccordoMovimentoCorrente.IdRaccordoHotel == 0 || string.IsNullOrEmpty(RaccordoMovimentoCorrente.Tipo)) valida = false;
                        if (duplicati != 0)
                        {
                            valida = false;
                            RaccordoMovimentoCorrente.IsDuplicate = true;        
                        }
                        else
                        {
                            RaccordoMovimentoCorrente.IsDuplicate = false;
                        }
                        // IdArticolo and IdGruppoMerceologico may not both be set. For example,
                        // article 3 with group 8 fails, while article 3 with group 0 passes.
                        if (!FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.IdArticolo) && !FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.IdGruppoMerceologico)) valida = false;
                        // IdRisorse is required, and either IdDepositoScarico or
                        // CodiceDepositoScarico must be set.
                        if (FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.IdRisorse)) valida = false;
                        if ((FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.IdDepositoScarico) && (string.IsNullOrEmpty(RaccordoMovimentoCorrente.CodiceDepositoScarico)))) valida = false;
                        break;

                    case "I":
                        RaccordoMovimentoCorrente.IsDuplicate = false;
                        duplicati = RaccordoCorrente.ListaMovimenti.Where(x => (x.Tipo == "I") && (x.IdTipoIncasso == RaccordoMovimentoCorrente.IdTipoIncasso) && (x.Id != RaccordoMovimentoCorrente.Id)).Count();
                        valida = true;
                        if (RaccordoMovimentoCorrente.IdRaccordoHotel == 0 || string.IsNullOrEmpty(RaccordoMovimentoCorrente.Tipo)) valida = false;
                        if (duplicati != 0)
                        {
                            valida = false;
                            RaccordoMovimentoCorrente.IsDuplicate = true;
                        }
                        else
                        {
                            RaccordoMovimentoCorrente.IsDuplicate = false;
                        }
                        if (FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.IdTipoIncasso)) valida = false;
                        if ((FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.IdSottoconto)) && (FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.CodiceSottoconto))) valida = false;
                        break;

                    // Type G is unique by IdGruppoMerceologico, which is required, and like type S
                    // it needs a deposit by id or by code.
                    case "G":
                        RaccordoMovimentoCorrente.IsDuplicate = false;
                        duplicati = RaccordoCorrente.ListaMovimenti.Where(x => (x.Tipo == "G") && (x.IdGruppoMerceologico == RaccordoMovimentoCorrente.IdGruppoMerceologico) && (x.Id != RaccordoMovimentoCorrente.Id)).Count();
                        valida = true;
                        if (RaccordoMovimentoCorrente.IdRaccordoHotel == 0 || string.IsNullOrEmpty(RaccordoMovimentoCorrente.Tipo)) valida = false;
                        if (duplicati != 0)
                        {
                            valida = false;
                            RaccordoMovimentoCorrente.IsDuplicate = true;
                        }
                        else
                        {
                            RaccordoMovimentoCorrente.IsDuplicate = false;
                        }
                        if (FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.IdGruppoMerceologico)) valida = false;
                        if (FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.IdDepositoScarico) && string.IsNullOrEmpty(RaccordoMovimentoCorrente.CodiceDepositoScarico)) valida = false;
                        break;

                    // Type C is unique by IdSottoconto.
                    case "C":
                        RaccordoMovimentoCorrente.IsDuplicate = false;
                        duplicati = RaccordoCorrente.ListaMovimenti.Where(x => (x.Tipo == "C") && (x.IdSottoconto == RaccordoMovimentoCorrente.IdSottoconto) && (x.Id != RaccordoMovimentoCorrente.Id)).Count();
                        valida = true;
                        if (RaccordoMovimentoCorrente.IdRaccordoHotel == 0 || string.IsNullOrEmpty(RaccordoMovimentoCorrente.Tipo)) valida = false;
                        if (duplicati != 0)
                        {
                            valida = false;
                            RaccordoMovimentoCorrente.IsDuplicate = true;    
                        }
                        else
                        {
                            RaccordoMovimentoCorrente.IsDuplicate = false;
                        }
                        if (FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.IdSottoconto)) valida = false;
                        // Here both the sub-account id and bridator code must be set.
                        if (FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.CodiceSottoconto)) valida = false;
                        break;
                }
            }
                        
            return valida;
        }

        private bool AbilitaCancellaMovimentoCommand()
        {
            bool valida = true;
            
            // Uses the same rule as for documents: a current movement with a non-zero Id.
            if ((RaccordoMovimentoCorrente == null) || (RaccordoMovimentoCorrente.Id == 0)) valida = false;
            
            return valida;
        }
    }
}
