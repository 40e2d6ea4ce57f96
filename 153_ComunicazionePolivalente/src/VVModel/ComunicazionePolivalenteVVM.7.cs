/*
 * Reopens a detail row picked from a search list, and rebuilds a yearly communication from
 * accounting data. RichiamoRicerca switches on the row's section code, opens that section, selects
 * the row by Id, sets swModificaQuadro and moves focus to the section's first input.
 * AcquisizioneComunicazione checks the year and source, clears ErroriElaborazioni and, for source
 * "C", runs the import on a BackgroundWorker. The worker finds or creates the header in
 * ListaSpesometro and deletes its stored copy. It then drops rows from the same source, fills
 * sections for the chosen model, saves the header and every row as new records, and reads it all
 * back. SpesometroCorrente, its section lists and provider are the state these steps share, in
 * that order.
 */
using ComunicazionePolivalente.DataAccess;
using ComunicazionePolivalente.Model;
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
    {
        #region Ricerca

        /// <summary>
        /// Each case opens its section first and only then sets that section's current row and the
        /// edit flag. First throws InvalidOperationException when no row in the loaded list has
        /// ricerca.Id. An unknown TipoQuadro matches no case and does nothing.
        /// </summary>
        internal void RichiamoRicerca(ListaRicerca ricerca)
        {
            switch (ricerca.TipoQuadro)
            {
                case "FA":
                    RichiamoQuadroFA();
                    SpesometroFACorrente = SpesometroCorrente.ListaQuadroFA.First(x => x.Id == ricerca.Id);
                    swModificaQuadro = true;
                    ((UIElement)UCCPFA.cbxDocRiep).Focus();
                    break;
                case "SA":
                    RichiamoQuadroSA();
                    SpesometroSACorrente = SpesometroCorrente.ListaQuadroSA.First(x => x.Id == ricerca.Id);
                    swModificaQuadro = true;
                    UCCPSA.cmbClifor.Focus();
                    break;
                case "BL":
                    RichiamoQuadroBL();
                    SpesometroBLCorrente = SpesometroCorrente.ListaQuadroBL.First(x => x.Id == ricerca.Id);
                    swModificaQuadro = true;
                    UCCPBL.cmbClifor.Focus();
                    break;
                case "FE":
                    RichiamoQuadroFE();
                    SpesometroFECorrente = SpesometroCorrente.ListaQuadroFE.First(x => x.Id == ricerca.Id);
                    swModificaQuadro = true;
                    ((UIElement)UCCPFE.cbxRiepilogativo).Focus();
                    break;
                case "FR":
                    RichiamoQuadroFR();
                    SpesometroFRCorrente = SpesometroCorrente.ListaQuadroFR.First(x => x.Id == ricerca.Id);
                    swModificaQuadro = true;
                    ((UIElement)UCCPFR.cbxRiepilogativo).Focus();
                    break;
                case "NE":
                    RichiamoQuadroNE();
                    SpesometroNECorrente = SpesometroCorrente.ListaQuadroNE.First(x => x.Id == ricerca.Id);
                    swModificaQuadro = true;
                    UCCPNE.cmbClifor.Focus();
                    break;
                case "NR":
                    RichiamoQuadroNR();
                    SpesometroNRCorrente = SpesometroCorrente.ListaQuadroNR.First(x => x.Id == ricerca.Id);
                    swModificaQuadro = true;
                    UCCPNR.cmbClifor.Focus();
                    break;
                case "DF":
                    RichiamoQuadroDF();
                    SpesometroDFCorrente = SpesometroCorrente.ListaQuadroDF.First(x => x.Id == ricerca.Id);
                    swModificaQuadro = true;
                    UCCPDF.cmbClifor.Focus();
                    break;
                case "FN":
                    RichiamoQuadroFN();
                    SpesometroFNCorrente = SpesometroCorrente.ListaQuadroFN.First(x => x.Id == ricerca.Id);
                    swModificaQuadro = true;
                    UCCPFN.cmbClifor.Focus();
                    break;
                case "SE":
                    RichiamoQuadroSE();
                    SpesometroSECorrente = SpesometroCorrente.ListaQuadroSE.First(x => x.Id == ricerca.Id);
                    swModificaQuadro = true;
                    UCCPSE.cmbClifor.Focus();
                    break;
                case "TU":
                    RichiamoQuadroTU();
                    SpesometroTUCorrente = SpesometroCorrente.ListaQuadroTU.First(x => x.Id == ricerca.Id);
                    swModificaQuadro = true;
                    UCCPTU.cmbClifor.Focus();
                    break;
            }
        }

        #endregion

        #region Gestione Acquisizione
        /// <summary>
        /// Outside debug mode the year must be 2014, 2015 or 2016: 2013 stops at the first message
        /// and 2017 at the second. Debug mode skips both checks.
        /// </summary>
        internal void AcquisizioneComunicazione()
        {
            if (!InfoGlobali.ModalitaDebug)
            {
                if (AnnoAcquisizione < 2014)
                {
                    MessageBox.Show("L'anno deve essere > 2013", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
                if (AnnoAcquisizione > 2016)
                {
                    MessageBox.Show("L'anno deve essere < 2017", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }

            // Source "M" is refused before the error log is touched, so that log keeps its earlier
            // text.
            if (ProvenienzaAcquisizione == "M")
            {
                MessageBox.Show("Acquisizione non implementata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The log is emptied here because InizioAcquisizioneContabilita only appends to it
            // with +=. A source other than "C" or "H" clears the log and runs nothing.
            ErroriElaborazioni = string.Empty;

            switch (ProvenienzaAcquisizione)
            {
                case "C":
                    AcquisizioneContabilita();
                    break;
                case "H":
                    AcquisizioneHotel();
                    break;
            }
        }

        #region Acquisizione Contabilità

        /// <summary>
        /// swAbilita is set to false before the worker starts; nothing in this method sets it back.
        /// All the work runs in InizioAcquisizioneContabilita on a pool thread, and
        /// FineAcquisizioneContabilita is raised when DoWork returns, including after an early
        /// return.
        /// </summary>
        private void AcquisizioneContabilita()
        {
            swAbilita = false;
            BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork += InizioAcquisizioneContabilita;
            worker.RunWorkerCompleted += FineAcquisizioneContabilita;
            worker.RunWorkerAsync();
        }

        private void InizioAcquisizioneContabilita(object sender, DoWorkEventArgs e)
        {
            // The log line is written before any lookup, so it is still there when the user
            // declines the deletion below.
            ErroriElaborazioni += "Cancellazione vecchia acquisizione" + Environment.NewLine;

            // Models U and A share one header per year whatever its period, so a stored "A" header
            // is found when importing "U". B and S are matched by year, exact type and a two-digit
            // period, so March gives "03". Any other model leaves SpesometroCorrente as it was.
            switch (ModelloAcquisizione)
            {
                case "U":
                case "A":
                    SpesometroCorrente = ListaSpesometro.FirstOrDefault(x => x.Anno == AnnoAcquisizione && (x.TipoSpesometro == "U" || x.TipoSpesometro == "A"));
                    break;
                case "B":
                case "S":
                    SpesometroCorrente = ListaSpesometro.FirstOrDefault(x => x.Anno == AnnoAcquisizione && x.Periodo == MeseAcquisizione.ToString("00") && x.TipoSpesometro == ModelloAcquisizione);
                    break;
            }

            if (SpesometroCorrente != null)
            {
                // Only the U/A lookup can return a header of another type; for B and S the type
                // always matches and the else branch runs.
                if (SpesometroCorrente.TipoSpesometro != ModelloAcquisizione)
                {
                    // Yes is the default button. Answering No returns with nothing deleted, but
                    // the worker still completes normally.
                    if (MessageBox.Show("Acquisizione precedente diversa la cancello?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                        return;
                    // Dropping the reference after the delete makes the block below build a new
                    // header with empty lists, so no rows of the old model are carried over.
                    provider.CancellaFrontespizio(SpesometroCorrente);
                    SpesometroCorrente = null;
                }
                else
                {
                    // For the same model the record is deleted but the object is kept. Bridator rows
                    // from other sources survive the filter below and are saved again.
                    provider.CancellaFrontespizio(SpesometroCorrente);
                }
            }

            // A new header gets all eleven lists created empty so that the filters below have
            // collections to enumerate.
            if (SpesometroCorrente == null)
            {
                SpesometroCorrente = new Spesometro();

                SpesometroCorrente.ListaQuadroFA = new ObservableCollection<Spesometrofa>();
                SpesometroCorrente.ListaQuadroSA = new ObservableCollection<Spesometrosa>();
                SpesometroCorrente.ListaQuadroBL = new ObservableCollection<Spesometrobl>();
                SpesometroCorrente.ListaQuadroFE = new ObservableCollection<Spesometrofe>();
                SpesometroCorrente.ListaQuadroFR = new ObservableCollection<Spesometrofr>();
                SpesometroCorrente.ListaQuadroNE = new ObservableCollection<Spesometrone>();
                SpesometroCorrente.ListaQuadroNR = new ObservableCollection<Spesometronr>();
                SpesometroCorrente.ListaQuadroDF = new ObservableCollection<Spesometrodf>();
                SpesometroCorrente.ListaQuadroFN = new ObservableCollection<Spesometrofn>();
                SpesometroCorrente.ListaQuadroSE = new ObservableCollection<Spesometrose>();
                SpesometroCorrente.ListaQuadroTU = new ObservableCollection<Spesometrotu>();

                SpesometroCorrente.QuadroTA = new Spesometrota();

                SpesometroCorrente.IdAzienda = AziendaCorrente.Id;
                SpesometroCorrente.Anno = AnnoAcquisizione;
                SpesometroCorrente.TipoSpesometro = ModelloAcquisizione;
                // Periodo is filled only for model S, although the B lookup above also compares
                // Periodo.
                if (ModelloAcquisizione == "S")
                    SpesometroCorrente.Periodo = MeseAcquisizione.ToString("00");
                // IdStudio is copied only when the company's value is neither null nor zero.
                if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.IdStudio))
                    SpesometroCorrente.IdStudio = (int)AziendaCorrente.IdStudio;

                // First throws when the activity has no fiscal year matching Anno.
                // TipoInvioTelematico 0 gives "S" and 1 gives "C"; any other value leaves
                // ImpegnoTrasmettere as it was.
                var imp = AttivitaCorrente.ListaEsercizi.First(a => a.Anno == SpesometroCorrente.Anno);
                if (imp.TipoInvioTelematico == 0)
                    SpesometroCorrente.ImpegnoTrasmettere = "S";
                if (imp.TipoInvioTelematico == 1)
                    SpesometroCorrente.ImpegnoTrasmettere = "C";
                SpesometroCorrente.DataImpegno = DateTime.Today;
            }

            // Each list is replaced by a new collection holding only rows from other sources. With
            // source "C", a row tagged "H" is kept and a row tagged "C" is dropped, so the import
            // below cannot duplicate it. Anything still holding the old collection object does not
            // see the change.
            SpesometroCorrente.ListaQuadroFA = new ObservableCollection<Spesometrofa>(SpesometroCorrente.ListaQuadroFA.Where(x => x.Provenienza != ProvenienzaAcquisizione));
            SpesometroCorrente.ListaQuadroSA = new ObservableCollection<Spesometrosa>(SpesometroCorrente.ListaQuadroSA.Where(x => x.Provenienza != ProvenienzaAcquisizione));
            SpesometroCorrente.ListaQuadroBL = new ObservableCollection<Spesometrobl>(SpesometroCorrente.ListaQuadroBL.Where(x => x.Provenienza != ProvenienzaAcquisizione));
            SpesometroCorrente.ListaQuadroFE = new ObservableCollection<Spesometrofe>(SpesometroCorrente.ListaQuadroFE.Where(x => x.Provenienza != ProvenienzaAcquisizione));
            SpesometroCorrente.ListaQuadroFR = new ObservableCollection<Spesometrofr>(SpesometroCorrente.ListaQuadroFR.Where(x => x.Provenienza != ProvenienzaAcquisizione));
            SpesometroCorrente.ListaQuadroNE = new ObservableCollection<Spesometrone>(SpesometroCorrente.ListaQuadroNE.Where(x => x.Provenienza != ProvenienzaAcquisizione));
            SpesometroCorrente.ListaQuadroNR = new ObservableCollection<Spesometronr>(SpesometroCorrente.ListaQuadroNR.Where(x => x.Provenienza != ProvenienzaAcquisizione));
            SpesometroCorrente.ListaQuadroDF = new ObservableCollection<Spesometrodf>(SpesometroCorrente.ListaQuadroDF.Where(x => x.Provenienza != ProvenienzaAcquisizione));
            SpesometroCorrente.ListaQuadroFN = new ObservableCollection<Spesometrofn>(SpesometroCorrente.ListaQuadroFN.Where(x => x.Provenienza != ProvenienzaAcquisizione));
            SpesometroCorrente.ListaQuadroTU = new ObservableCollection<Spesometrotu>(SpesometroCorrente.ListaQuadroTU.Where(x => x.Provenienza != ProvenienzaAcquisizione));
            SpesometroCorrente.ListaQuadroSE = new ObservableCollection<Spesometrose>(SpesometroCorrente.ListaQuadroSE.Where(x => x.Provenienza != ProvenienzaAcquisizione));
            // Each branch fills the section lists for its model. A model outside U, A, B and S
            // adds nothing, and the header is saved with only the kept rows.
            switch (ModelloAcquisizione)
            {
                case "U":
                case "A":
                    AcquisizioneContabilitaSpesometro();
                    break;
                case "B":
                    AcquisizioneContabilitaBlackList();
                    break;
                case "S":
                    AcquisizioneContabilitaSanMarino();
                    break;
            }

            // Id is zeroed so that AggiornaFrontespizio stores the header as a new record. The
            // loops below read SpesometroCorrente.Id after this call as the foreign key, so they
            // depend on the save running first and leaving the new key on the object.
            SpesometroCorrente.Id = 0;
            provider.AggiornaFrontespizio(SpesometroCorrente);

            // Every row, including those kept from other sources, has its Id zeroed and is linked
            // to the new header, so it is inserted again rather than updated. The earlier
            // CancellaFrontespizio removed the stored copies.
            foreach (Spesometrofe el in SpesometroCorrente.ListaQuadroFE)
            {
                el.Id = 0;
                el.IdSpesometro = SpesometroCorrente.Id;
                provider.AggiornaFE(el);
            }
            // Same reset-and-insert step for the NE section.
            foreach (var el in SpesometroCorrente.ListaQuadroNE)
            {
                el.Id = 0;
                el.IdSpesometro = SpesometroCorrente.Id;
                provider.AggiornaNE(el);
            }
            // Same reset-and-insert step for the FR section.
            foreach (var el in SpesometroCorrente.ListaQuadroFR)
            {
                el.Id = 0;
                el.IdSpesometro = SpesometroCorrente.Id;
                provider.AggiornaFR(el);
            }
            // Same reset-and-insert step for the NR section.
            foreach (var el in SpesometroCorrente.ListaQuadroNR)
            {
                el.Id = 0;
                el.IdSpesometro = SpesometroCorrente.Id;
                provider.AggiornaNR(el);
            }
            // Same reset-and-insert step for the FN section.
            foreach (var el in SpesometroCorrente.ListaQuadroFN)
            {
                el.Id = 0;
                el.IdSpesometro = SpesometroCorrente.Id;
                provider.AggiornaFN(el);
            }
            // Same reset-and-insert step for the SE section.
            foreach (var el in SpesometroCorrente.ListaQuadroSE)
            {
                el.Id = 0;
                el.IdSpesometro = SpesometroCorrente.Id;
                provider.AggiornaSE(el);
            }
            // Same reset-and-insert step for the DF section.
            foreach (var el in SpesometroCorrente.ListaQuadroDF)
            {
                el.Id = 0;
                el.IdSpesometro = SpesometroCorrente.Id;
                provider.AggiornaDF(el);
            }
            // Same reset-and-insert step for the FA section.
            foreach (var el in SpesometroCorrente.ListaQuadroFA)
            {
                el.Id = 0;
                el.IdSpesometro = SpesometroCorrente.Id;
                provider.AggiornaFA(el);
            }
            // Same reset-and-insert step for the BL section.
            foreach (var el in SpesometroCorrente.ListaQuadroBL)
            {
                el.Id = 0;
                el.IdSpesometro = SpesometroCorrente.Id;
                provider.AggiornaBL(el);
            }
            // Same reset-and-insert step for the SA section.
            foreach (var el in SpesometroCorrente.ListaQuadroSA)
            {
                el.Id = 0;
                el.IdSpesometro = SpesometroCorrente.Id;
                provider.AggiornaSA(el);
            }
            // Same reset-and-insert step for the TU section, the last one saved.
            foreach (var el in SpesometroCorrente.ListaQuadroTU)
            {
                el.Id = 0;
                el.IdSpesometro = SpesometroCorrente.Id;
                provider.AggiornaTU(el);
            }
            // QuadroTA is replaced by an empty object before clcFrontespizio runs, and
            // LetturaSpesometro then rereads the saved data. Both calls run on the worker thread,
            // after every row has been saved.
            SpesometroCorrente.QuadroTA = new Spesometrota();
            clcFrontespizio();
            LetturaSpesometro();
        }



        #endregion


        #endregion
    }
}
