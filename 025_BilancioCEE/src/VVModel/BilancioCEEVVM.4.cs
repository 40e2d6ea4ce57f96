/*
 * Reads balance values by taxonomy code, prints the accounts behind lines that are not calculated,
 * opens dialogs for one line's notes or accounts, checks the balance totals and the two profit
 * figures, and writes an XBRL file. Every taxonomy lookup joins the trimmed TipoBilancio prefix
 * with a code suffix, matches it against CodiceCompleto, and then uses that entry's Id to find the
 * row in BilancioCorrente.ListaValori. The dialogs read Tassonomia and SezioneRigo from this view
 * model, so both are set before each dialog is built. Xbrl opens Sw and then calls IntestaBxrl,
 * corpoxbrl and finexbrl in that order; ScriviRigoSw writes through Sw, so it works only while Sw
 * is open.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria;
using System.Windows;
using System.Windows.Media;
using System.Collections.Generic;
using BilancioCEE.Model;
using System.Linq;
using Libreria.GestioneTabelle;
using System;
using Main;
using GestioneAnagrafica.Model;
using System.IO;
using GestioneAnagrafica;
using BilancioCEE.DataAccess;


namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// The full code is the trimmed type plus the suffix, e.g. type "CEEA" and suffix "E23"
        /// give "CEEAE23". An unknown code returns a new empty value object. A known code returns
        /// the first row with that taxonomy Id, or null if the current balance has no such row.
        /// </summary>
        private Ceebilanciovalori LeggiValoreCEE(string tassonomia)
        {
            if (ListaTassonomia.FirstOrDefault(x => x.CodiceCompleto == TipoBilancio.Trim() + tassonomia) == null)
                return new Ceebilanciovalori();
            else
            {
                int idtassonomia = ListaTassonomia.FirstOrDefault(x => x.CodiceCompleto == TipoBilancio.Trim() + tassonomia).Id;
                Ceebilanciovalori riga = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idtassonomia);
                return riga;
            }
        }

        /// <summary>
        /// Builds one report row for each account under each value line, sorts the rows, and shows
        /// them in StampaCalcolo.rdlc with company and year header parameters.
        /// </summary>
        internal void StampaCalcolo()
        {
            ObservableCollection<StampaCalcolo> collStampa = new ObservableCollection<BilancioCEE.Model.StampaCalcolo>();
            StampaCalcolo itemStampa = new BilancioCEE.Model.StampaCalcolo();
            foreach (Ceebilanciovalori item in BilancioCorrente.ListaValori)
            {
                Tassonomiabilanci tasso = ListaTassonomia.FirstOrDefault(x => x.Id == item.IdTassonomia);
                if (tasso != null)
                {
                    Tassonomiabilanciesercizi tassoanno = ListaTassonomieEsercizi.FirstOrDefault(x => x.IdTassonomia == tasso.Id && x.Anno == Esercizio);
                    // Only lines that have a year record for Esercizio marked as not calculated
                    // are listed, so lines with no year record are left out as well.
                    if (tassoanno != null && tassoanno.swCalcolato == false)
                    {
                        foreach (Ceebilancioconti cc in item.ListaConti)
                        {
                            itemStampa = new StampaCalcolo();
                            // Strips the type prefix, e.g. "CEEAE23" with type "CEEA" prints
                            // "E23".
                            itemStampa.Tassonomia = tasso.CodiceCompleto.Substring(TipoBilancio.Trim().Length);
                            itemStampa.DescrizioneTassonomia = tasso.Descrizione;
                            itemStampa.TipoConto = cc.Tipo;
                            itemStampa.CodiceConto = cc.CodiceConto;
                            itemStampa.DescrizioneConto = cc.Descrizioneconto;
                            itemStampa.Importo = cc.Importo;
                            collStampa.Add(itemStampa);
                        }
                    }
                }
                else
                {
                    // A value row whose taxonomy Id is unknown shows one error message for each
                    // linked account, and none of those accounts are printed.
                    foreach (Ceebilancioconti cc in item.ListaConti)
                    {
                        MessageBox.Show("Sottoconto collegato in modo non corretto : " + cc.CodiceConto.ToString() + " - " + cc.Descrizioneconto, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    }

                }

            }

            // Sorts by the printed taxonomy code, then by account type, then by account code.
            collStampa = new ObservableCollection<StampaCalcolo>(collStampa.OrderBy(x => x.Tassonomia).ThenBy(t => t.TipoConto).ThenBy(c => c.CodiceConto));

            // Parameter names must match those the report expects; the address fields come from
            // the company's registry record.
            AnagraficaStampe anag = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<ParametriReport> listaparametri = new List<ParametriReport>();

            ParametriReport parametro = new ParametriReport();
            parametro.Nome = "RagionprineVane";
            parametro.Valore = anag.RagionprineVane;
            listaparametri.Add(parametro);

            ParametriReport parametro0 = new ParametriReport();
            parametro0.Nome = "Indirizzo";
            parametro0.Valore = anag.Indirizzo;
            listaparametri.Add(parametro0);

            ParametriReport parametro1 = new ParametriReport();
            parametro1.Nome = "Localita";
            parametro1.Valore = anag.Localita;
            listaparametri.Add(parametro1);

            ParametriReport parametro2 = new ParametriReport();
            parametro2.Nome = "Esercizio";
            // Pads the year to four digits.
            parametro2.Valore = Esercizio.ToString("0000");
            listaparametri.Add(parametro2);

            ParametriReport parametro3 = new ParametriReport();
            parametro3.Nome = "Tassonomia";
            // First throws if the current TipoBilancio has no entry in ListaTipoBilancio.
            parametro3.Valore = ListaTipoBilancio.First(x => x.Codice == TipoBilancio).Descrizione;
            listaparametri.Add(parametro3);

            ElsatixRepo repo = new ElsatixRepo("BilancioCEE", collStampa, "StampaCalcolo.rdlc", listaparametri);

            repo.Show();
        }

        /// <summary>
        /// Both First calls throw if the Id has no taxonomy entry or no value row in the current
        /// balance. The notes dialog runs modally, so the method returns only after it closes.
        /// </summary>
        internal void GestioneNote(short idtassonomia)
        {

            Tassonomia = ListaTassonomia.First(x => x.Id == idtassonomia);
            SezioneRigo = BilancioCorrente.ListaValori.First(x => x.IdTassonomia == idtassonomia);
            WPFBilancioCEEAnnotazioni nota = new WPFBilancioCEEAnnotazioni(this);
            nota.ShowDialog();

        }

        /// <summary>
        /// Selects the line the same way as GestioneNote and then opens the account list dialog
        /// modally.
        /// </summary>
        internal void Visualizzaconti(short idtassonomia)
        {

            Tassonomia = ListaTassonomia.First(x => x.Id == idtassonomia);
            SezioneRigo = BilancioCorrente.ListaValori.First(x => x.IdTassonomia == idtassonomia);

            WPFBilancioCEEListaConti nota = new WPFBilancioCEEListaConti(this);
            nota.ShowDialog();

        }

        /// <summary>
        /// First compares total assets (AP) with total liabilities (PP), e.g. 1000 and 990 give
        /// Differenza 10 and a red field. Then, for each known balance type, it compares the profit
        /// on the balance sheet with the profit on the income statement.
        /// </summary>
        internal void CtrBilancio()
        {
            int idap = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "AP").Id;
            int idpp = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "PP").Id;

            TotaleAttivo = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idap).Importo.ToInt();
            TotalePassivo = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idpp).Importo.ToInt();
            Differenza = TotaleAttivo - totalepassivo;


            if (differenza != 0) UCBL.txtDifferenza.Foreground = Brushes.Red;
            else UCBL.txtDifferenza.Foreground = Brushes.Black;


            int idutileperdita = 0;
            Ceebilanciovalori ceebilpasspatrim = new Ceebilanciovalori();
            switch (TipoBilancio)
            {
                case "CEEA":
                case "MICRO":
                    // For CEEA and MICRO, a year outside 2014 to 2024 returns here, so the profit
                    // figures and the tab colour are not updated.
                    if (Esercizio < 2014 || Esercizio > 2024) return;
                    idutileperdita = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "PPAIX").Id;
                    ceebilpasspatrim = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idutileperdita);
                    // A missing row counts as zero.
                    if (ceebilpasspatrim != null) UtilePerditaPatrimoniale = ceebilpasspatrim.Importo.ToInt();
                    else UtilePerditaPatrimoniale = 0;
                    int iddata11 = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "E23").Id;
                    Ceebilanciovalori ceebilcg23 = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == iddata11);
                    if (ceebilcg23 != null) UtilePerditaEconomica = ceebilcg23.Importo.ToInt();
                    else UtilePerditaEconomica = 0;
                    break;
                case "FINA":
                    // FINA takes its balance-sheet profit from PP170 and its economic profit from
                    // EA140.
                    idutileperdita = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "PP170").Id;
                    ceebilpasspatrim = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idutileperdita);
                    if (ceebilpasspatrim != null) UtilePerditaPatrimoniale = ceebilpasspatrim.Importo.ToInt();
                    else UtilePerditaPatrimoniale = 0;
                    int idea140 = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "EA140").Id;
                    Ceebilanciovalori cger = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idea140);
                    if (cger != null) UtilePerditaEconomica = cger.Importo.ToInt();
                    else UtilePerditaEconomica = 0;
                    int ideb100 = ListaTassonomia.First(x => x.CodiceCompleto == TipoBilancio.Trim() + "EB100").Id;
                    Ceebilanciovalori cgis = BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == ideb100);
                    // For FINA a nonzero EB100 value replaces the EA140 figure with bridator sign
                    // flipped, e.g. EB100 = 500 gives an economic result of -500.
                    if (cgis != null && !cgis.Importo.IsNullOrZero()) UtilePerditaEconomica = cgis.Importo.ToInt() * -1;
                    break;

                // Any other balance type returns after the asset check, so the profit check is
                // skipped.
                default:
                    return;
            }

            // E.g. a balance-sheet profit of 300 and an economic profit of 250 give 50, and the
            // field turns red.
            DifferenzaUtilePerdita = UtilePerditaPatrimoniale - UtilePerditaEconomica;

            if (DifferenzaUtilePerdita != 0) UCBL.txtDifferenzaUtilePerdita.Foreground = Brushes.Red;
            else UCBL.txtDifferenzaUtilePerdita.Foreground = Brushes.Black;



            // The controls tab turns red when either check fails and black only when both
            // differences are zero.
            if (Differenza != 0 || DifferenzaUtilePerdita != 0) UCBL.tabControlli.Foreground = Brushes.Red;
            else UCBL.tabControlli.Foreground = Brushes.Black;

        }

        /// <summary>
        /// Builds the target folder on the server share, with the file named from the tax code and
        /// year. It removes an old file, loads the extra declaration profile if one is set, and
        /// then writes the header, body and footer through Sw.
        /// </summary>
        internal void Xbrl()
        {
            // The company code is padded to four digits, e.g. code 7 gives a folder ending in
            // "Azienda0007".
            string Percorso = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\Bilanci\\Azienda" + AziendaCorrente.Codice.ToString("0000");
            string cf = AziendaCorrente.Anagrafica.CodiceFiscale + "-" + Esercizio.ToString("0000");

            RigheXbRL = new ObservableCollection<string>();

            //dichiarazioni aggiuntive
            if (!BilancioCorrente.IdProfiloNi.IsNullOrZero())
            {
                // The profiles are read only on first need and then reused.
                if (ListaProfiliNi == null) ListaProfiliNi = provider.LeggiProfiliNI();
                ProfiloNi = ListaProfiliNi.First(x => x.Id == BilancioCorrente.IdProfiloNi);
            }

            string gianome = Libreria.Varie.SalvaFile(Percorso, cf, "XBRL");



            if (File.Exists(gianome))

            {
                try
                {
                    // If another program holds the file open, Delete throws IOException, and the
                    // method stops with a message before it writes anything.
                    File.Delete(gianome);
                }
                catch (IOException)
                {
                    MessageBox.Show(@"Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            //scrivo la lista Xbrl

            Tassonomia = ListaTassonomia.First(x => x.Id == ListaTipoBilancio.First(y => y.Codice == TipoBilancio).Id);
            // First throws if there is no year record for this taxonomy and Esercizio, and Value
            // throws if its date is null.
            Tassonomiabilanciesercizi tassoesercizi = ListaTassonomieEsercizi.First(x => x.IdTassonomia == Tassonomia.Id && x.Anno == Esercizio);
            // Formats the date as year-month-day with four, two and two zero-padded digits.
            DataTassonomia = tassoesercizi.DataTassonomia.Value.Year.ToString("0000") + "-" + tassoesercizi.DataTassonomia.Value.Month.ToString("00") + "-" + tassoesercizi.DataTassonomia.Value.Day.ToString("00");

            // Sw is a field, so the three writer methods that follow share this open file.
            Sw = new StreamWriter(gianome);

            IntestaBxrl();

            corpoxbrl();

            finexbrl();

            // Closing flushes the buffered lines and releases the file before the completion
            // message.
            Sw.Close();

            MessageBox.Show("Fine creazione XBRL", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }

        /// <summary>
        /// Trims only trailing whitespace, so leading indentation stays in the written line.
        /// </summary>
        private void ScriviRigoSw(string riga)
        {
            Sw.WriteLine(riga.TrimEnd());
        }


    }
}
