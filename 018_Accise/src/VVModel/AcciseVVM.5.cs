using LibreriaMagazzino.DataAccess;
using System.ComponentModel;
using System.Linq;
using LibreriaMagazzino.Model;
using System.Threading;
using System.Collections.ObjectModel;
using Libreria;
using System.Windows;
using System.Windows.Media;
using System.Windows.Controls;
using System.Windows.Data;
using Accise.Model;
using Controlli;
using Accise.Report;

//
// Alcuni valori sono memorizzati in tabella con la dovuta arrotondatura, nelle stampe non si deve fare ulteriore arrotondatura
//
namespace Accise.VVModel
{
    public partial class AcciseVVM : INotifyPropertyChanged
    {
        //
        // Lavorazione
        //
        /// <summary>
        /// Carica da documento di carico lavorazione
        /// </summary>
        public void CaricaLavorazione()
        {
            // Both slots are cleared before summing, so loading the same period again starts from
            // empty totals instead of adding to the previous ones.
            ProduzioneLavorazioneGrado01 = null;
            ProduzioneLavorazioneIdrati01 = null;
            ProduzioneLavorazioneAnidri01 = null;
            ProduzioneLavorazioneGrado02 = null;
            ProduzioneLavorazioneIdrati02 = null;
            ProduzioneLavorazioneAnidri02 = null;
            ObservableCollection<Movimentimagazzinoarticoli> listaavorazione;
            listaavorazione = provider.LeggiLavorazione(ProduzioneLavorazione.Id,ProduzioneLavorazioneDal, ProduzioneLavorazioneAl);
            foreach (Movimentimagazzinoarticoli ma in listaavorazione)
            {
                // Each movement is grouped by bridator strength into one of two slots. The first
                // strength seen fills slot 01 and the first different one fills slot 02. A
                // movement whose strength matches neither slot adds to no total.
                if (FunzioniNumeriche.IsNullOrZero(ProduzioneLavorazioneGrado01) ||
                    ProduzioneLavorazioneGrado01 == ma.utifGrado01)
                {
                    ProduzioneLavorazioneGrado01 = ma.utifGrado01;
                    ProduzioneLavorazioneIdrati01 = FunzioniNumeriche.AggiungiValore(ProduzioneLavorazioneIdrati01, ma.utifLitriIdrati);
                    ProduzioneLavorazioneAnidri01 = FunzioniNumeriche.AggiungiValore(ProduzioneLavorazioneAnidri01, ma.utifLitriAnidri);
                }
                else
                {
                    if (FunzioniNumeriche.IsNullOrZero(ProduzioneLavorazioneGrado02) ||
                        ProduzioneLavorazioneGrado02 == ma.utifGrado01)
                    {
                        ProduzioneLavorazioneGrado02 = ma.utifGrado01;
                        ProduzioneLavorazioneIdrati02 = FunzioniNumeriche.AggiungiValore(ProduzioneLavorazioneIdrati02, ma.utifLitriIdrati);
                        ProduzioneLavorazioneAnidri02 = FunzioniNumeriche.AggiungiValore(ProduzioneLavorazioneAnidri02, ma.utifLitriAnidri);
                    }
                }
            }
            // The production date must be set to the end of the period before
            // LeggiProduzioneScarico runs, because that method reads production for
            // ProduzioneProduzioneData only.
            ProduzioneProduzioneData = ProduzioneLavorazioneAl;
            if (ProduzioneProduzioneswContrassegni)
            {
                ProduzioneScaricoDiluizioneData = ProduzioneLavorazioneAl;
                ProduzioneCaricoDiluizioneData = ProduzioneLavorazioneAl;
            }
            ProduzioneScaricoSemilavoratiData = ProduzioneLavorazioneAl;
            ProduzioneCaricoProdottiFinitiData = ProduzioneLavorazioneAl;

            // Scarico e Carico Produzione
            LeggiProduzioneScarico();

            //
            // Documenti
            //

            // Se non ci sono non genero nulla
            if (FunzioniNumeriche.IsNullOrZero(ProduzioneLavorazioneAnidri01) &&
                FunzioniNumeriche.IsNullOrZero(ProduzioneLavorazioneAnidri02))
            {
                MessageBox.Show("Nel periodo non risultano lavorazioni", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                ProduzioneScaricoDiluizione = null;
                ProduzioneScaricoDiluizioneData = null;
                ProduzioneCaricoDiluizione = null;
                ProduzioneCaricoDiluizioneData = null;
                // With no processing, the dilution documents and dates are cleared so
                // CreaProduzione writes no dilution movements.
                ProduzioneCaricoProdottiFiniti = ListaDocumenti.FirstOrDefault(x => x.Codice == "PF");
                return;
            }

            //
            // Assegna i documenti alla destinazione delle diluizioni e dei prodotti finiti
            //
            if (ProduzioneScaricoDiluizione == null)
                ProduzioneScaricoDiluizione = ListaDocumenti.FirstOrDefault(x => x.Codice == "DILS");
            if (ProduzioneCaricoDiluizione == null)
                ProduzioneCaricoDiluizione = ListaDocumenti.FirstOrDefault(x => x.Codice == "DILC");
            // The "PF" document is set only when the period has no processing. Once processing
            // exists, it is replaced by "PFC", while any other document the user chose is kept.
            if (ProduzioneCaricoProdottiFiniti == null ||
                (ProduzioneCaricoProdottiFiniti != null && (ProduzioneCaricoProdottiFiniti.Codice == "PF")))
                ProduzioneCaricoProdottiFiniti = ListaDocumenti.FirstOrDefault(x => x.Codice == "PFC");
        }

        /// <summary>
        /// Carico e Scarico produzione
        /// </summary>
        private void LeggiProduzioneScarico()
        {
            // cgf is the percent scale that converts between strength and the litres ratio.
            int cgf = 100;
            // Lettura automatica delle produzioni operate per la data richiesta
            ListaProduzione = provider.LeggiProduzione(SedeCorrente.Id, ProduzioneProduzioneData, ProduzioneProduzioneData, ProduzioneProduzioneswContrassegni);
            // Type "T" with font 15 builds the narrow grid with disabled quantity boxes, for
            // display only.
            VisualizzaGriglia("T", 15, UCAPS.stackIntesta, UCAPS.stackGriglia);

            decimal vti, vta;
            vti = 0;
            vta = 0;
            ProduzioneScaricoTotaleIdrati = null;
            ProduzioneScaricoTotaleAnidri = null;
            ProduzioneScaricoGradoMedio = null;
            foreach (Utfproduzione up in ListaProduzione)
            {
                if (FunzioniNumeriche.IsNullOrZero(up.Quantita) == false)
                {
                    // This gives hydrated litres as capacity times bottles, and anhydrous litres
                    // as the same scaled by strength. For example, 100 bottles of 0.70 at 40 give
                    // 70 hydrated and 28 anhydrous litres. Each row is rounded before it is added,
                    // so the totals are sums of rounded values.
                    vti = up.Capacita * up.Quantita.Value;
                    vta = (up.Capacita * up.Grado / 100) * up.Quantita.Value;
                    vti = FunzioniNumeriche.Arrotonda(vti, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                    vta = FunzioniNumeriche.Arrotonda(vta, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                    ProduzioneScaricoTotaleIdrati = FunzioniNumeriche.AggiungiValore(ProduzioneScaricoTotaleIdrati, vti);
                    ProduzioneScaricoTotaleAnidri = FunzioniNumeriche.AggiungiValore(ProduzioneScaricoTotaleAnidri, vta);
                }
            }
            // The average strength is computed only when there are hydrated litres, which avoids
            // dividing by zero. Otherwise it stays null.
            if (FunzioniNumeriche.IsNullOrZero(ProduzioneScaricoTotaleIdrati) == false)
            {
                // The average strength is anhydrous over hydrated times 100, rounded to 2
                // decimals. For example, 28 / 70 * 100 = 40.00.
                ProduzioneScaricoGradoMedio = FunzioniNumeriche.Arrotonda(((ProduzioneScaricoTotaleAnidri / ProduzioneScaricoTotaleIdrati) * cgf).Value, 2);
            }
        }

        //
        // Produzione
        //
        /// <summary>
        /// Memorizza i dati creando i movimenti di magazzino
        /// </summary>
        public void CreaProduzione()
        {
            int cgf = 100;
            // No is the default answer, so pressing Enter does not create movements.
            if (MessageBox.Show("Confermi la creazione dei movimenti di magazzino?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            //
            // Inizializzazioni
            //
            ArticoloAlcol = LibreriaMagazzino.DataAccess.Accise.GetArticoloAlcol();
            ArticoloMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(ArticoloAlcol.Id);
            LavorazioneSemilavorati = ListaDepositi.FirstOrDefault(x => x.swDepositoSemilavorati == true);
            LavorazioneMateriaPrima = ListaDepositi.FirstOrDefault(x => x.swDepositoMateriePrime == true);

            decimal? tmp = null;
            decimal? tmp2 = null;

            // SCARICO DILUIZIONI
            if (ProduzioneScaricoDiluizione != null)
            {
                // Dilution movements are written in the semi-finished goods warehouse. The header
                // is created before bridator rows, and the document total is computed after them.
                CreaTestataMovimento(ProduzioneScaricoDiluizione, ProduzioneScaricoDiluizioneData.Value, LavorazioneSemilavorati);
                CreaRigoMovimento(ProduzioneScaricoDiluizione, 1, ProduzioneLavorazioneIdrati01, ProduzioneLavorazioneGrado01, ProduzioneLavorazioneIdrati01, ProduzioneLavorazioneAnidri01);
                // A second row is written only when a second strength was found in the period.
                if (FunzioniNumeriche.IsNullOrZero(ProduzioneLavorazioneIdrati02)==false)
                    CreaRigoMovimento(ProduzioneScaricoDiluizione, 2, ProduzioneLavorazioneIdrati02, ProduzioneLavorazioneGrado02, ProduzioneLavorazioneIdrati02, ProduzioneLavorazioneAnidri02);
                CalcoloTotaleDocumento(ProduzioneScaricoDiluizione);
            }
            // CARICO DILUIZIONI
            if (ProduzioneCaricoDiluizione != null)
            {
                CreaTestataMovimento(ProduzioneCaricoDiluizione, ProduzioneCaricoDiluizioneData.Value, LavorazioneSemilavorati);
                // The anhydrous litres of slot 01 are turned back into hydrated litres at the
                // average production strength. For example, 28 * 100 / 40 = 70.
                tmp2 = (ProduzioneLavorazioneAnidri01 * cgf) / ProduzioneScaricoGradoMedio;
                tmp = FunzioniNumeriche.Arrotonda(tmp2.Value, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                CreaRigoMovimento(ProduzioneCaricoDiluizione, 1, tmp, ProduzioneScaricoGradoMedio, tmp, ProduzioneLavorazioneAnidri01);
                if (FunzioniNumeriche.IsNullOrZero(ProduzioneLavorazioneIdrati02) == false)
                {
                    // The slot 02 litres are also converted at the average production strength,
                    // while the row is written with the slot 02 strength.
                    tmp2 = (ProduzioneLavorazioneAnidri02 * cgf) / ProduzioneScaricoGradoMedio;
                    tmp = FunzioniNumeriche.Arrotonda(tmp2.Value, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                    CreaRigoMovimento(ProduzioneCaricoDiluizione, 2, tmp, ProduzioneLavorazioneGrado02, tmp, ProduzioneLavorazioneAnidri02);
                }
                CalcoloTotaleDocumento(ProduzioneCaricoDiluizione);
            }

            // SCARICO SEMILAVORATI
            int nre;
            decimal vti, vta;
            if (ProduzioneScaricoSemilavorati != null)
            {
                CreaTestataMovimento(ProduzioneScaricoSemilavorati, ProduzioneScaricoSemilavoratiData.Value, LavorazioneSemilavorati);
                // With the average-strength option on, each document gets a single row with the
                // totals at the average strength. Otherwise it gets one row per capacity and
                // strength that has bottles.
                if (ProduzioneProduzioneswGradoMedio)
                {
                    CreaRigoMovimento(ProduzioneScaricoSemilavorati, 1, ProduzioneScaricoTotaleIdrati, ProduzioneScaricoGradoMedio, ProduzioneScaricoTotaleIdrati, ProduzioneScaricoTotaleAnidri);
                }
                else
                {
                    nre = 0;
                    foreach (Utfproduzione up in ListaProduzione)
                    {
                        if (FunzioniNumeriche.IsNullOrZero(up.Quantita) == false)
                        {
                            // Rows are numbered consecutively from 1 and count only entries with a
                            // quantity, so empty grid cells leave no gaps.
                            nre++;
                            vti = up.Capacita * (decimal)up.Quantita;
                            vta = (up.Capacita * (decimal)(up.Quantita) * up.Grado) / 100;
                            tmp = FunzioniNumeriche.Arrotonda(vti, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                            tmp2 = FunzioniNumeriche.Arrotonda(vta, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                            CreaRigoMovimento(ProduzioneScaricoSemilavorati, nre, tmp, up.Grado, tmp, tmp2);
                        }
                    }
                }
                CalcoloTotaleDocumento(ProduzioneScaricoSemilavorati);
            }

            // CARICO PRODOTTI FINITI
            if (ProduzioneCaricoProdottiFiniti != null)
            {
                // Finished products are loaded into the warehouse flagged for raw materials.
                CreaTestataMovimento(ProduzioneCaricoProdottiFiniti, ProduzioneCaricoProdottiFinitiData.Value, LavorazioneMateriaPrima);
                if (ProduzioneProduzioneswGradoMedio)
                {
                    CreaRigoMovimento(ProduzioneCaricoProdottiFiniti, 1, ProduzioneScaricoTotaleIdrati, ProduzioneScaricoGradoMedio, ProduzioneScaricoTotaleIdrati, ProduzioneScaricoTotaleAnidri);
                }
                else
                {
                    nre = 0;
                    foreach (Utfproduzione up in ListaProduzione)
                    {
                        if (FunzioniNumeriche.IsNullOrZero(up.Quantita) == false)
                        {
                            nre++;
                            vti = up.Capacita * (decimal)up.Quantita;
                            vta = (up.Capacita * (decimal)(up.Quantita) * up.Grado) / 100;
                            tmp = FunzioniNumeriche.Arrotonda(vti, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                            tmp2 = FunzioniNumeriche.Arrotonda(vta, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                            CreaRigoMovimento(ProduzioneCaricoProdottiFiniti, nre, tmp, up.Grado, tmp, tmp2);
                        }
                    }
                }
                CalcoloTotaleDocumento(ProduzioneCaricoProdottiFiniti);
            }
            MessageBox.Show("Fine creazione scarichi", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        private void VisualizzaGriglia(string tipo, int carattere, Controlli.StackPanel intesta, Controlli.StackPanel griglia)
        {
            UCAcciseColonna stack = new UCAcciseColonna();
            Controlli.TextBlock txt = new Controlli.TextBlock();
            int altezza = 30;
            if (carattere == 15) altezza = 23;

            if (intesta != null) intesta.Children.Clear();
            if (griglia != null) griglia.Children.Clear();

            //Intestazione primo elemento  - CAPACITA' -
            stack = new UCAcciseColonna();
            txt = new Controlli.TextBlock();
            txt.Text = " CAPACITA' ";
            // The first header column is wider than the capacity columns so the label fits. Bridator
            // width follows the font size.
            if (carattere == 15) txt.Width = 75; else txt.Width = 100;
            txt.Height = altezza;
            txt.FontSize = carattere;
            txt.HorizontalAlignment = HorizontalAlignment.Left;
            txt.VerticalAlignment = VerticalAlignment.Center;
            txt.Foreground = Brushes.LightCoral;
            stack.stackValori.Children.Add(txt);
            intesta.Children.Add(stack);

            //Intestazione CAPACITA'
            for (int n = 1; n < 13; n++)
            {
                // The site capacities are read by name, Capacita01 to Capacita12. A null or zero
                // capacity gets no column.
                decimal? valore = (decimal?)SedeValori.GetType().GetProperty("Capacita" + n.ToString("00")).GetValue(SedeValori);
                if (FunzioniNumeriche.IsNullOrZero(valore) == false)
                {
                    stack = new UCAcciseColonna();
                    txt = new Controlli.TextBlock();
                    txt.Text = valore.ToDecimal().ToString("#0.00");
                    txt.TextAlignment = TextAlignment.Center;
                    if (carattere == 15) txt.Width = 42; else txt.Width = 55;
                    txt.Height = altezza;
                    txt.FontSize = carattere;
                    txt.HorizontalAlignment = HorizontalAlignment.Left;
                    txt.VerticalAlignment = VerticalAlignment.Center;
                    stack.stackValori.Children.Add(txt);
                    intesta.Children.Add(stack);
                }
            }

            //Intestazione GRADO
            stack = new UCAcciseColonna();
            // All strengths go into a single column, which becomes the first column of the grid,
            // next to the row headers.
            for (int n = 1; n < 13; n++)
            {
                decimal? valore = (decimal?)SedeValori.GetType().GetProperty("Grado" + n.ToString("00")).GetValue(SedeValori);
                if (FunzioniNumeriche.IsNullOrZero(valore) == false)
                {
                    txt = new Controlli.TextBlock();
                    txt.Text = valore.ToDecimal().ToString("#0.00");
                    txt.TextAlignment = TextAlignment.Center;
                    if (carattere == 15) txt.Width = 75; else txt.Width = 100;
                    txt.Height = altezza;
                    txt.FontSize = carattere;
                    txt.HorizontalAlignment = HorizontalAlignment.Left;
                    txt.VerticalAlignment = VerticalAlignment.Top;
                    stack.stackValori.Children.Add(txt);
                }
            }
            griglia.Children.Add(stack);
            // Type "G" stops after the headers and builds no quantity cells.
            if (tipo == "G") return;
            if (ListaProduzione == null) return;

            //Griglia
            for (int nc = 1; nc < 13; nc++)
            {
                decimal? capacita = (decimal?)SedeValori.GetType().GetProperty("Capacita" + nc.ToString("00")).GetValue(SedeValori);
                string contrassegno = (string)SedeValori.GetType().GetProperty("Contrassegno" + nc.ToString("00")).GetValue(SedeValori);
                stack = new UCAcciseColonna();
                // A capacity with no value gets no column. Bridator panel is created but never added.
                if (FunzioniNumeriche.IsNullOrZero(capacita) == false)
                {
                    for (int ng = 1; ng < 13; ng++)
                    {
                        decimal? grado = (decimal?)SedeValori.GetType().GetProperty("Grado" + ng.ToString("00")).GetValue(SedeValori);
                        if (FunzioniNumeriche.IsNullOrZero(grado) == false)
                        {
                            // Every capacity and strength pair needs a row to bind to. A missing
                            // one is added to ListaProduzione with no quantity, and the totals
                            // skip it because null counts as zero.
                            Utfproduzione riga = ListaProduzione.FirstOrDefault(x => x.Capacita == capacita.Value && x.Grado == grado.Value);
                            if (riga == null)
                            {
                                riga = new Utfproduzione();
                                riga.IdSede = SedeCorrente.Id;
                                riga.DataProduzione = ProduzioneData;
                                riga.Capacita = capacita.Value;
                                riga.Grado = grado.Value;
                                // The stamp is copied only when production is tracked by stamps.
                                if (ProduzioneswContrassegni == true) riga.Contrassegno = contrassegno;
                                ListaProduzione.Add(riga);
                            }
                            var tb = new Controlli.TextBox();   // quantità
                            tb.Tipo = TipoTexbox.IntPositivo;
                            tb.CifreIntere = 4;
                            tb.Focusable = true;
                            ImpostaBinding(tb, riga);
                            // At font 15 the boxes are narrower and disabled, so quantities can be
                            // entered only in the larger grid.
                            if (carattere == 15)
                            {
                                tb.Width = 42;
                                tb.IsEnabled = false;
                            }
                            else
                            {
                                tb.Width = 55;
                            }
                            tb.Height = altezza;
                            tb.FontSize = carattere;
                            stack.stackValori.Children.Add(tb);
                            stack.Background = System.Windows.Media.Brushes.Transparent;
                        }
                    }
                    griglia.Children.Add(stack);
                }
            }
        }
        private void ImpostaBinding(Controlli.TextBox t, Utfproduzione up)
        {
            var myBind = new Binding();
            myBind.Source = up;
            myBind.Path = new PropertyPath("Quantita");
            myBind.ConverterCulture = Thread.CurrentThread.CurrentCulture;
            // Quantita is shown and parsed with a comma as the decimal separator, whatever the
            // separator of the current culture.
            myBind.ConverterCulture.NumberFormat.NumberDecimalSeparator = ",";
            t.SetBinding(Controlli.TextBox.TextProperty, myBind);
        }

        public void Stampe()
        {
            // Printing runs on a background worker so the window stays responsive.
            // FineStampaMovimenti runs when it completes.
            var workerElabora = new BackgroundWorker();
            workerElabora.DoWork += new DoWorkEventHandler(StampaMovimenti);
            workerElabora.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampaMovimenti);
            workerElabora.RunWorkerAsync();
        }
    }
}
