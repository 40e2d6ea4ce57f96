using Accise.DataAccess;
using Accise.UserControls;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Accise.VVModel
{
    public partial class AcciseVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Builds the view model for the excise screen. The company, documents, depots and settings
        /// are read once here, so later changes in the database are not seen until the view model
        /// is rebuilt.
        /// </summary>
        public AcciseVVM(AcciseProvider provider)
        {
            this.provider = provider;

            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);

            ListaDocumenti = ArchiviProvider.GetDocumentiMagazzino();
            ListaDepositi = ArchiviProvider.GetDepositi();
            DGMagazzino = ArchiviProvider.GetDgMagazzino();

            #region Tabelle

            // The Codice values in this list are the keys that VisualizzaTabella switches on and
            // that GetTabelleaccise receives. Any code added here needs a matching case there, or
            // selecting it reloads TabellaAccise but leaves the previous editor on screen.
            ListaTipiTabelle = new ObservableCollection<Tabelle>();
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA01", Descrizione = "Tipi richiesta" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA03", Descrizione = "Uffici" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA05", Descrizione = "Tipi documenti" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA06", Descrizione = "Tabella paesi" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA07", Descrizione = "Tipi movimentazione" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA15", Descrizione = "Tipi registri" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA16", Descrizione = "Tipi stoccaggio alcoli" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA17", Descrizione = "Tipi record" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA20", Descrizione = "Prodotti alcolici" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA21C", Descrizione = "Causali movimentazione (Carico)" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA21S", Descrizione = "Causali movimentazione (Scarico)" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA22", Descrizione = "Posizioni fiscali" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA23", Descrizione = "Tipi contrassegno" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA24", Descrizione = "Tagli contrassegno" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA25C", Descrizione = "Causali carico contrassegno" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA25S", Descrizione = "Causali scarico contrassegno" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "VA", Descrizione = "Valori accise" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TP", Descrizione = "Tipo invio" });

            ListaTipoStampa = new ObservableCollection<Tabelle>();
            ListaTipoStampa.Add(new Tabelle() { Codice = "DD", Descrizione = "Dettaglio documenti" });
            ListaTipoStampa.Add(new Tabelle() { Codice = "RG", Descrizione = "Riepilogo giornaliero" });
            ListaTipoStampa.Add(new Tabelle() { Codice = "UC", Descrizione = "Utilizzo contrassegni" });

            // The single-letter codes are reused across lists with different meanings ("N" means
            // non-exempt here, per-package totals in ListaTotaliRG and non-IGP in ListaIgp). Read
            // a code only together with the list it came from.
            ListaEsenzioneIva = new ObservableCollection<Tabelle>();
            ListaEsenzioneIva.Add(new Tabelle() { Codice = "T", Descrizione = "Tutti" });
            ListaEsenzioneIva.Add(new Tabelle() { Codice = "E", Descrizione = "Solo clienti esenti" });
            ListaEsenzioneIva.Add(new Tabelle() { Codice = "N", Descrizione = "Solo clienti non esenti" });

            ListaTotaliRG = new ObservableCollection<Tabelle>();
            ListaTotaliRG.Add(new Tabelle() { Codice = "T", Descrizione = "Totali giornalieri" });
            ListaTotaliRG.Add(new Tabelle() { Codice = "G", Descrizione = "Totali per grado" });
            ListaTotaliRG.Add(new Tabelle() { Codice = "N", Descrizione = "Totali per confezione" });

            ListaIgp = new ObservableCollection<Tabelle>();
            ListaIgp.Add(new Tabelle() { Codice = "T", Descrizione = "Tutti" });
            ListaIgp.Add(new Tabelle() { Codice = "I", Descrizione = "Solo articoli IGP" });
            ListaIgp.Add(new Tabelle() { Codice = "N", Descrizione = "Solo articoli non IGP" });

            ListaTipoStampaRegistro = new ObservableCollection<Tabelle>();
            ListaTipoStampaRegistro.Add(new Tabelle() { Codice = "P", Descrizione = "Prova" });
            ListaTipoStampaRegistro.Add(new Tabelle() { Codice = "D", Descrizione = "Definitiva" });

            #endregion

            // The default table type is set last, after ListaTipiTabelle is filled. It must be one
            // of that list's codes, so a selector bound to both can show it as selected.
            TipoTabella = "VA";
        }

        /// <summary>
        /// Reloads the rows of the selected table type and shows the editor that fits that type. A
        /// type that matches no case changes only TabellaAccise.
        /// </summary>
        public void VisualizzaTabella()
        {
            // The rows are loaded before the editor is created, so the new control, which is given
            // this view model, finds the data of the current type already in place.
            TabellaAccise = LibreriaMagazzino.DataAccess.Accise.GetTabelleaccise(TipoTabella, false);

            switch (TipoTabella)
            {
                case "TA01":
                case "TA03":
                case "TA23":
                case "TA06":
                case "TA16":
                case "TA07":
                case "TA17":
                case "TA15":
                case "TA22":
                case "TO":
                    // Several table types share one description editor. A new control is built on
                    // every call, so each switch of type starts from a fresh editor.
                    UCATD = new UCAcciseTabelleDescrizione(this);

                    // The grid is cleared before the editor is added so that only one editor is
                    // shown at a time.
                    if (UCAT.grdTabella != null)
                        UCAT.grdTabella.Children.Clear();
                    UCAT.grdTabella.Children.Add(UCATD);
                    break;
                case "TA20":
                    UCAT20 = new UCAcciseTabelle20(this);

                    if (UCAT.grdTabella != null)
                        UCAT.grdTabella.Children.Clear();
                    UCAT.grdTabella.Children.Add(UCAT20);
                    break;
                // Both the movement reason types (C and S) and the mark reason types use the same
                // editor.
                case "TA05":
                case "TA21C":
                case "TA21S":
                case "TA25C":
                case "TA25S":
                    UCAT0521 = new UCAcciseTabelle0521(this);

                    if (UCAT.grdTabella != null)
                        UCAT.grdTabella.Children.Clear();
                    UCAT.grdTabella.Children.Add(UCAT0521);
                    break;
                case "TA24":
                    UCAT24 = new UCAcciseTabelle24(this);

                    if (UCAT.grdTabella != null)
                        UCAT.grdTabella.Children.Clear();
                    UCAT.grdTabella.Children.Add(UCAT24);
                    break;
                case "VA":
                    UCATVA = new UCAcciseTabelleVA(this);

                    if (UCAT.grdTabella != null)
                        UCAT.grdTabella.Children.Clear();
                    UCAT.grdTabella.Children.Add(UCATVA);
                    break;
                // The send type uses the same description editor as the simple tables above.
                case "TP":
                    UCATD = new UCAcciseTabelleDescrizione(this);

                    if (UCAT.grdTabella != null)
                        UCAT.grdTabella.Children.Clear();
                    UCAT.grdTabella.Children.Add(UCATD);
                    break;
            }
        }
    }
}
