using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Interfacce;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaPDF;
using LibreriaPaghe;
using Main;
using RapportiLavoro.Model;
using Unilav.VVModel;
using MODEL = GestioneAnagrafica.Model;

namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM : ZENRELORModel
    {
        #region Metodi

        /// <summary>
        /// Metodo di avvio della creazione del file ANF.
        /// </summary>
        /// <param name="modello">Modello ANF.</param>
        private void CreaFileAnf(ANF modello)
        {
            // The single model is wrapped in a one-item collection so one and several employees go
            // through the same path and produce one merged PDF.
            ObservableCollection<ANF> listaModelli = new ObservableCollection<ANF>();
            listaModelli.Add(modello);

            // Creazione del file ANF
            CreaFileAnf(listaModelli);
        }

        /// <summary>
        /// Metodo di generazione del file ANF.
        /// </summary>
        private void CreaFileAnf(ObservableCollection<ANF> listamodelli)
        {
            // Definisco la cartella di salvataggio
            string percorsodocumento = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa;
            // Output goes to the StampeExport folder of the shared folder on the configured
            // server, so the merged file sits on the network share and not on the local machine.
            string pathSalvataggioFile = Path.Combine(percorsodocumento, @"StampeExport");

            // Salvo il file e ne recupero il percorso di salvataggio
            string saveFile = Varie.SalvaFile(pathSalvataggioFile, "ModelloANF", "PDF");

            // A null path means no file was chosen or saved, and nothing is printed or merged.
            if (saveFile == null)
                return;

            // Each employee's form is added to this merger, and it is written only after the loop,
            // so one file holds every selected employee.
            MergePdf merge = new MergePdf(saveFile);

            // Variabili di riporto del calcolo del nucleo familiare
            decimal? imponibileFamigliaANF = null;
            // These totals are declared outside the loop and passed by ref to CalcoloAnf, so each
            // employee starts from the values left by the one before.
            string strutturaFamigliaANF = null;
            int nFigli = 0;
            int nConiugi = 0;
            decimal? percentualeAssegniFamigliariGiornalieri = null;

            // Ciclo di generazione documento PDF in base alla mole di dati scelta dall'utente
            foreach (ANF modello in listamodelli)
            {
                // Istanzio la classe e apro il modello stampa
                ClonePdf stampa = new ClonePdf("ANF");
                // Imposto se riparte da sinistra a destra o da destra a sinistra di settino sulla pagina
                stampa.SpostamentoX = 4;

                #region ***** PRIMA PAGINA *****
                // Indicazione della data di inizio e fine del periodo di validità del nucleo familiare ANF
                if (DataVariazioneNucleo.HasValue)
                    stampa.AggiuntiTesto(34, 19, DataVariazioneNucleo.Value.ToString("dd/MM/yyyy"));
                else
                {
                    // The start and end of the period are printed only when there is no change
                    // date for the household, because that date uses bridator own field on the form.
                    if (PeriodoDaAnf.HasValue)
                        stampa.AggiuntiTesto(14, 17, PeriodoDaAnf.Value.ToString("dd/MM/yyyy"));

                    if (PeriodoAAnf.HasValue)
                        stampa.AggiuntiTesto(28, 17, PeriodoAAnf.Value.ToString("dd/MM/yyyy"));
                }

                // The extra arguments here, and in the later calls, shift the text from the base
                // grid position to line it up with the printed boxes of the template.
                stampa.AggiuntiTesto(27, 22, AziendaFiltro.RagionprineVane, 0, 4, false); // Ragione sociale azienda richiedente

                stampa.AggiuntiTesto(16, 26, modello.Dipendente.DatiAnagrafici.Nome); // Nome
                stampa.AggiuntiTesto(50, 26, modello.Dipendente.DatiAnagrafici.Cognome); // Cognome

                stampa.AggiuntiTesto(24, 28, modello.Dipendente.DatiAnagrafici.CodiceFiscale); // Codice fiscale

                if (modello.Dipendente.DatiAnagrafici.DataNascita.HasValue)
                    stampa.AggiuntiTesto(24, 30, modello.Dipendente.DatiAnagrafici.DataNascita.Value.ToString("dd/MM/yyyy")); // Data di nascita

                // Verifico che il comune di nascita sia stato impostato
                if (modello.Dipendente.DatiAnagrafici.LuogoNascita != null)
                {
                    Comuni comuneNascita = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == modello.Dipendente.DatiAnagrafici.LuogoNascita); // Comune di nascita

                    // A land registry code starting with "Z" is a foreign country, so only the
                    // country name goes in the state field and the town and province fields stay
                    // empty.
                    if (!comuneNascita.CodiceCatastale.StartsWith("Z"))
                    {
                        stampa.AggiuntiTesto(14, 32, comuneNascita.Descrizione); // Luogo di nascita
                        stampa.AggiuntiTesto(48, 32, comuneNascita.CodiceAuto); // Codice luogo di nascita
                    }
                    else
                    {
                        stampa.AggiuntiTesto(63, 32, comuneNascita.Descrizione); // Stato di nascita
                    }
                }

                stampa.AggiuntiTesto(22, 34, modello.Dipendente.DatiAnagrafici.Cittadinanza); // Cittadinanza

                // Verifico che il comune di domicilio sia stato impostato
                if (modello.Dipendente.DatiAnagrafici.ComuneLegale != null)
                {
                    Comuni comuneDomicilio = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == modello.Dipendente.DatiAnagrafici.ComuneLegale); // Comune di domicilio

                    // As with the birthplace, a "Z" code is a foreign country, so the province
                    // code and postal code are printed only for an Italian town.
                    if (!comuneDomicilio.CodiceCatastale.StartsWith("Z"))
                    {
                        stampa.AggiuntiTesto(21, 36, comuneDomicilio.Descrizione); // Domicilio
                        stampa.AggiuntiTesto(48, 36, comuneDomicilio.CodiceAuto); // Codice domicilio
                        // The postal code is padded to five digits, so for example 184 prints as
                        // "00184".
                        stampa.AggiuntiTesto(64, 38, comuneDomicilio.Cap.ToString("00000")); // Cap
                    }
                    else
                    {
                        stampa.AggiuntiTesto(63, 36, comuneDomicilio.Descrizione); // Stato
                    }
                }

                // Indirizzo di domicilio comprensivo di prefisso, indirizzo e numero civico
                StringBuilder stringaIndirizzoCompleto = new StringBuilder();
                // The street type description comes first and the street name is followed by a
                // space, so the text reads as type, name and number; when there is no type the
                // text starts with the street name.
                stringaIndirizzoCompleto.Append(modello.Dipendente.DatiAnagrafici.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(modello.Dipendente.DatiAnagrafici.TipologiaIndirizzoLegale.Value) : String.Empty);
                stringaIndirizzoCompleto.Append(modello.Dipendente.DatiAnagrafici.IndirizzoLegale + " ");
                stringaIndirizzoCompleto.Append(modello.Dipendente.DatiAnagrafici.NumeroCivicoLegale);

                // Indirizzo domicilio completo di prefisso numero civico
                stampa.AggiuntiTesto(18, 38, stringaIndirizzoCompleto.ToString());
                stampa.AggiuntiTesto(21, 40, modello.Dipendente.DatiAnagrafici.TelefonoDomicilio); // Telefono fisso
                stampa.AggiuntiTesto(57, 40, modello.Dipendente.DatiAnagrafici.NumeroCellulare); // Cellulare
                stampa.AggiuntiTesto(16, 42, modello.Dipendente.DatiAnagrafici.IndirizzoEmail); // Email

                // Indico lo stato civile scelto
                int checkStatoCivile = 0;
                // Each civil status code maps to the vertical position of bridator checkbox, and any
                // other code leaves every box unmarked.
                switch (modello.Dipendente.DatiAnagrafici.StatoCivile)
                {
                    case "N":
                        checkStatoCivile = 48;
                        break;
                    case "S":
                        checkStatoCivile = 50;
                        break;
                    case "V":
                        checkStatoCivile = 51;
                        break;
                    case "C":
                        checkStatoCivile = 53;
                        break;
                    case "D":
                        checkStatoCivile = 54;
                        break;
                    default:
                        checkStatoCivile = 0;
                        break;
                }

                // Verifico se è stato selezionato qualcosa
                if (checkStatoCivile != 0)
                    stampa.AggiuntiTesto(9, checkStatoCivile, "X", 4, 0, false); // Stato civile

                #endregion

                #region ***** FAMILIARI *****

                // Apro la pagina dei familiari
                stampa.NuovaPagina();

                // Variabili di controllo
                int righe = 0;
                // righe counts members on the current page, from 1 to 3. colonna counts the extra
                // family pages opened so far.
                int colonna = 0;

                // Ciclo di impostazione dati familiari nel documento PDF
                foreach (Anagraficafamiliari familiare in modello.Familiari)
                {
                    // Aumento il numero di righe
                    righe++;

                    // Verifico se bisogna cambiare pagina
                    if (righe == 4)
                    {
                        // Apro una nuova pagina
                        stampa.NuovaPagina();

                        // Aumento il valore delle colonne
                        colonna++;

                        // Resetto utilizzando a valore corrente la varibile di conteggio righe
                        righe = 1;

                        // Uscita nel caso in cui il numero di colonne sia quello prefissato
                        if (colonna == 3)
                            return;
                    }

                    // rigaCorrente is the top line of a member's block; each following field is
                    // printed 2, 4, 6 or 8 lines below it.
                    int rigaCorrente = 0;
                    float spostamentoY = 0;

                    // Definisco la riga in base alla stampa del modello PDF
                    switch (righe)
                    {
                        // Each family page holds three member blocks, starting at lines 22, 36 (or
                        // 38) and 55.
                        case 1:
                            rigaCorrente = 22;
                            break;
                        case 2:
                            // Verifico che non sia stata aperta una nuova pagina impostando la riga corrente di stampa
                            rigaCorrente = colonna == 0 ? 36 : 38;
                            spostamentoY = colonna == 0 ? -3 : -4;
                            break;
                        case 3:
                            rigaCorrente = 55;
                            break;
                        default:
                            break;
                    }

                    stampa.AggiuntiTesto(16, rigaCorrente, familiare.DatiAnagrafici.Nome, 0, spostamentoY, false); // Nome
                    stampa.AggiuntiTesto(51, rigaCorrente, familiare.DatiAnagrafici.Cognome, 0, spostamentoY, false); // Cognome
                    // The tax code, birth data, address and disability mark are placed relative to
                    // the block line, so a member's data moves together when the block moves.
                    stampa.AggiuntiTesto(25, rigaCorrente + 2, familiare.DatiAnagrafici.CodiceFiscale, 0, spostamentoY, false); // Codice fiscale

                    if (familiare.DatiAnagrafici.DataNascita.HasValue)
                        stampa.AggiuntiTesto(61, rigaCorrente + 2, familiare.DatiAnagrafici.DataNascita.Value.ToString("dd/MM/yyyy"), 0, spostamentoY, false); // Data di nascita

                    // Verifico il luogo di nascita
                    if (familiare.DatiAnagrafici.LuogoNascita != null)
                    {
                        Comuni comuneNascita = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == familiare.DatiAnagrafici.LuogoNascita); // Indice comune nascita

                        // A foreign birthplace, with a code starting with "Z", prints only the
                        // country name. An Italian one prints the town and bridator province code.
                        if (!comuneNascita.CodiceCatastale.StartsWith("Z"))
                        {
                            stampa.AggiuntiTesto(13, rigaCorrente + 4, comuneNascita.Descrizione, 0, spostamentoY, false); // Luogo di nascita
                            stampa.AggiuntiTesto(44, rigaCorrente + 4, comuneNascita.CodiceAuto, 0, spostamentoY, false); // Codice luogo di nascita
                        }
                        else
                        {
                            stampa.AggiuntiTesto(63, rigaCorrente + 4, comuneNascita.Descrizione, 0, spostamentoY, false); // Stato di nascita
                        }
                    }

                    // Verifico che il comune di domicilio sia stato impostato
                    if (familiare.DatiAnagrafici.ComuneDomicilio != null)
                    {
                        Comuni comuneDomicilio = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == familiare.DatiAnagrafici.ComuneDomicilio); // Comune di domicilio

                        // For an Italian town the home-address box is marked. For a foreign
                        // country the box abroad is marked and the country name is printed on the
                        // address line.
                        if (!comuneDomicilio.CodiceCatastale.StartsWith("Z"))
                        {
                            stampa.AggiuntiTesto(9, rigaCorrente + 6, "X", 0, spostamentoY, false); // Box Domicilio
                            stampa.AggiuntiTesto(19, rigaCorrente + 6, comuneDomicilio.Descrizione, 0, spostamentoY, false); // Comune di domicilio
                        }
                        else
                        {
                            stampa.AggiuntiTesto(9, rigaCorrente + 8, "X", 0, spostamentoY, false); // Box Domicilio estero
                            stampa.AggiuntiTesto(62, rigaCorrente + 8, comuneDomicilio.Descrizione, 0, spostamentoY, false); // Stato di domicilio
                        }

                        // The code and the postal code are printed in both cases, on the line of
                        // the home-address box.
                        stampa.AggiuntiTesto(61, rigaCorrente + 6, comuneDomicilio.CodiceAuto, 0, spostamentoY, false); // Codice Stato
                        stampa.AggiuntiTesto(71, rigaCorrente + 6, comuneDomicilio.Cap.ToString("00000"), 0, spostamentoY, false); // Cap

                        // Indirizzo di domicilio comprensivo di prefisso, indirizzo e numero civico
                        stampa.AggiuntiTesto(32, rigaCorrente + 8, familiare.DatiAnagrafici.IndirizzoDomicilio, 0, spostamentoY, false); // Indirizzo di domicilio completo di prefisso numero civico                   
                    }

                    // Verifica assistito portatore di handicap
                    if (familiare.DatiAnagrafici.swInabile == true)
                        stampa.AggiuntiTesto(36, rigaCorrente + 8, "X", 0, spostamentoY, false); // Inabilità assoluta

                    // Verifico la relazione
                    if (familiare.Relazione != null)
                        stampa.AggiuntiTesto(30, rigaCorrente + 6, familiare.Relazione.Descrizione, 0, spostamentoY, false); // Relazione di convivenza
                }

                // Ciclo di generazione document PDF in base a quanti dati familiari sono stati inseriti dall'utente
                for (int i = colonna; i < 2; i++)
                {
                    // Creo una nuova pagina per la stampa vuota
                    stampa.NuovaPagina();
                }

                // Imposto l'anno di reddito annuale
                stampa.AggiuntiTesto(34, 22, calcolaannoreddito().ToString("0000").Substring(2)); // Anno di reddito

                #endregion

                #region ***** DATI REDDITUALI INDIVIDUI CONSIDERATI NEI CARICHI *****

                // Both income sections and the calculation page are printed only when the model
                // has income data. Without it the form ends after the family pages.
                if (modello.Reddito != null)
                {
                    #region ***** QUADRTO N° 1 *****

                    // Verifico se dovrò stampare i redditi ANF
                    if (swStampaRedditiANF)
                    {
                        // Verifico se il contribuente è a reddito zero con la finalità aziendale
                        if ((FunzioniNumeriche.ToDecimal(modello.Reddito.TotaleSoggetto) + FunzioniNumeriche.ToDecimal(modello.Reddito.TotaleEsente)) == Decimal.Zero)
                        {
                            // When taxable plus exempt total is zero, only the box for company
                            // purposes is ticked and no taxable amounts are printed.
                            stampa.AggiuntiTesto(9, 24, "X"); // Selezione azienda per finalità aziendali
                        }
                        else
                        {
                            stampa.AggiuntiTesto(9, 26, "X"); // Seleziono la casella per la percezione o meno del reddito

                            // Verifico il reddito del dichiarante soggetto
                            if (modello.Reddito.RedditoDichiaranteSoggetto != null)
                                stampa.AggiuntiTesto(25, 56, modello.Reddito.RedditoDichiaranteSoggetto.Value.ToString()); // Reddito corrente dipendente soggetto

                            // Verifico il reddito di altri del dichiarante soggetto
                            if (modello.Reddito.RedditoAltroDichiaranteSoggetto != null)
                                stampa.AggiuntiTesto(39, 56, modello.Reddito.RedditoAltroDichiaranteSoggetto.Value.ToString()); // Reddito altro corrente dipendente soggetto

                            // The tax form names are printed even when the matching amounts are
                            // empty.
                            stampa.AggiuntiTesto(46, 56, modello.Reddito.ModuloFiscaleDichiarante); // Reddito corrente - modulo fiscale del dichiarante

                            // Totals are printed only when above zero, so a zero total leaves the
                            // box blank rather than showing 0.
                            if (modello.Reddito.TotaleDichiaranteSoggetto > 0)
                                stampa.AggiuntiTesto(58, 56, modello.Reddito.TotaleDichiaranteSoggetto.ToString()); // Reddito corrente dichiarante anno soggetto

                            // Verifico il reddito del coniuge soggetto
                            if (modello.Reddito.RedditoConiugeSoggetto != null)
                                stampa.AggiuntiTesto(25, 58, modello.Reddito.RedditoConiugeSoggetto.Value.ToString(), 0, 3, false); // Reddito corrente del coniuge soggetto

                            // Verifico il reddito di altri del dichiarante soggetto
                            if (modello.Reddito.RedditoAltroConiugeSoggetto != null)
                                stampa.AggiuntiTesto(39, 58, modello.Reddito.RedditoAltroConiugeSoggetto.Value.ToString(), 0, 3, false); // Reddito altro corrente del coniuge soggetto

                            stampa.AggiuntiTesto(46, 58, modello.Reddito.ModuloFiscaleConiuge); // Reddito corrente - modulo fiscale del coniuge

                            if (modello.Reddito.TotaleConiugeSoggetto > 0)
                                stampa.AggiuntiTesto(58, 58, $"{modello.Reddito.TotaleConiugeSoggetto}", 0, 3, false); // Reddito corrente coniuge anno orrente soggetto

                            if (modello.Reddito.RedditoFamiliariSoggetto != null)
                                stampa.AggiuntiTesto(25, 60, modello.Reddito.RedditoFamiliariSoggetto.Value.ToString(), 0, 7, false); // Reddito corrente del familiare a carico soggetto

                            // Verifico il reddito di altri del dichiarante soggetto
                            if (modello.Reddito.RedditoAltroFamiliariSoggetto != null)
                                stampa.AggiuntiTesto(39, 60, modello.Reddito.RedditoAltroFamiliariSoggetto.Value.ToString(), 0, 7, false); // Reddito altro corrente familiare a carico soggetto

                            stampa.AggiuntiTesto(46, 60, modello.Reddito.ModuloFiscaleFamiliari, 0, 7, false); // Reddito corrente - modulo fiscale del familiare

                            if (modello.Reddito.TotaleFamiliariSoggetto > 0)
                                stampa.AggiuntiTesto(58, 60, $"{modello.Reddito.TotaleFamiliariSoggetto}", 0, 7, false); // Reddito corrente familiare anno orrente soggetto

                            if ((modello.Reddito.TotaleDipendenteSoggetto > 0))
                                stampa.AggiuntiTesto(25, 62, $"{modello.Reddito.TotaleDipendenteSoggetto}", 0, 10, false); // Riporto totale parziale dipendente soggetto

                            if ((modello.Reddito.TotaleAltroSoggetto > 0))
                                stampa.AggiuntiTesto(39, 62, $"{modello.Reddito.TotaleAltroSoggetto}", 0, 10, false); // Riporto totale altro parziale anno corrente soggetto

                            if (modello.Reddito.TotaleSoggetto > 0)
                                stampa.AggiuntiTesto(58, 62, $"{modello.Reddito.TotaleSoggetto}", 0, 10, false); // Riporto totale anno corrente soggetto
                        }
                    }

                    #endregion

                    #region ***** QUADRO N° 2 *****

                    // The exempt income section is on bridator own page, opened before anything is
                    // written to it.
                    stampa.NuovaPagina();

                    if (modello.Reddito != null)
                    {
                        // Verifico il reddito del dichiarante esente
                        if (modello.Reddito.RedditoDichiaranteEsente != null)
                            stampa.AggiuntiTesto(25, 40, modello.Reddito.RedditoDichiaranteEsente.Value.ToString()); // Reddito corrente dipendente

                        // Verifico il reddito di altri del dichiarante soggetto
                        if (modello.Reddito.RedditoAltroDichiaranteEsente != null)
                            stampa.AggiuntiTesto(39, 40, modello.Reddito.RedditoAltroDichiaranteEsente.Value.ToString()); // Reddito altro corrente dipendente

                        // Avvio impostazione proprietà sul calcolo per le esenzioni
                        if (modello.Reddito.TotaleDichiaranteEsente > 0)
                            stampa.AggiuntiTesto(60, 40, modello.Reddito.TotaleDichiaranteEsente.ToString()); // Riporto del totale dell'anno corrente del dichiarante

                        // Verifico il reddito del coniuge soggetto
                        if (modello.Reddito.RedditoConiugeEsente != null)
                            stampa.AggiuntiTesto(25, 42, modello.Reddito.RedditoConiugeEsente.Value.ToString(), 0, 3, false); // Reddito corrente del coniuge soggetto

                        // Verifico il reddito di altri del dichiarante soggetto
                        if (modello.Reddito.RedditoAltroConiugeEsente != null)
                            stampa.AggiuntiTesto(39, 42, modello.Reddito.RedditoAltroConiugeEsente.Value.ToString(), 0, 3, false); // Reddito altro corrente del coniuge soggetto

                        if (modello.Reddito.TotaleConiugeEsente > 0)
                            stampa.AggiuntiTesto(58, 42, $"{modello.Reddito.TotaleConiugeEsente}", 0, 3, false); // Reddito corrente coniuge anno orrente esente

                        if (modello.Reddito.RedditoFamiliariEsente != null)
                            stampa.AggiuntiTesto(25, 44, modello.Reddito.RedditoFamiliariEsente.Value.ToString(), 0, 4, false); // Reddito corrente del familiare a carico soggetto

                        // Verifico il reddito di altri del dichiarante soggetto
                        if (modello.Reddito.RedditoAltroFamiliariEsente != null)
                            stampa.AggiuntiTesto(39, 44, modello.Reddito.RedditoAltroFamiliariEsente.Value.ToString(), 0, 4, false); // Reddito altro corrente familiare a carico soggetto

                        if (modello.Reddito.TotaleFamiliariEsente > 0)
                            stampa.AggiuntiTesto(58, 44, $"{modello.Reddito.TotaleFamiliariEsente}", 0, 4, false); // Reddito corrente coniuge anno orrente esente

                        if ((modello.Reddito.TotaleDipendenteEsente > 0))
                            stampa.AggiuntiTesto(25, 46, $"{modello.Reddito.TotaleDipendenteEsente}", 0, 4, false); // Riporto totale parziale dipendente esente

                        if ((modello.Reddito.TotaleAltroEsente > 0))
                            stampa.AggiuntiTesto(39, 46, $"{modello.Reddito.TotaleAltroEsente}", 0, 4, false); // Riporto totale altro parziale anno corrente esente

                        if (modello.Reddito.TotaleEsente > 0)
                            stampa.AggiuntiTesto(58, 46, $"{modello.Reddito.TotaleEsente}", 0, 4, false); // Riporto totale anno corrente esente
                    }

                    #endregion

                    // Nuova pagina per la stampa
                    stampa.NuovaPagina(); // Pagina ANF 43
                    // These pages are added so the calculation is written on the monthly
                    // declaration page of the template.
                    stampa.NuovaPagina(); // Pagina ANF 44(verso)
                    stampa.NuovaPagina(); // Pagina ANF Dichiarazione del mese di competenza

                    // Uses the employee's id and the year of the period start. The period start
                    // must be set here, since bridator value is read directly.
                    NucleoFamiliare nuclFam = new NucleoFamiliare(modello.Dipendente.DatiAnagrafici.Id, PeriodoDaAnf.Value.Year); // Controllo il nucleo familiare

                    // Riporto i dati
                    nuclFam.CalcoloAnf(PeriodoDaAnf.Value.Month, ref imponibileFamigliaANF, ref strutturaFamigliaANF, ref nFigli, ref nConiugi, ref percentualeAssegniFamigliariGiornalieri);
                    // The number of children and the percentage come from CalcoloAnf for the month
                    // of the period start.
                    stampa.AggiuntiTesto(12, 29, nFigli.ToString(), 0, 4, false); // Numero figli
                    stampa.AggiuntiTesto(20, 29, percentualeAssegniFamigliariGiornalieri.ToString(), 0, 4, false); // Percentuale ANF

                    // Monthly income is the employee's taxable total plus the exempt total, and
                    // each missing value counts as zero.
                    decimal redditoMensileCorrente = FunzioniNumeriche.ToDecimal(modello.Reddito.TotaleDipendenteSoggetto) + FunzioniNumeriche.ToDecimal(modello.Reddito.TotaleDipendenteEsente);
                    stampa.AggiuntiTesto(31, 29, $"{redditoMensileCorrente}", 0, 4, false); // Reddito mensile

                    // Calcolo del reddito percentuale in base al valore giornaliero dato alla percentuale degli assegni familiari
                    decimal redditoPercentualeMensile = 0;

                    // Income is scaled up by the percentage. For example, 1500 at 20 gives 1500 *
                    // 100 / 20 = 7500. When the percentage is null or zero the value stays 0, so
                    // there is no division by zero.
                    if (!percentualeAssegniFamigliariGiornalieri.IsNullOrZero()) 
                        redditoPercentualeMensile = Math.Round((redditoMensileCorrente * 100) / percentualeAssegniFamigliariGiornalieri.Value); // Calcolo del reddito

                    stampa.AggiuntiTesto(40, 29, $"{redditoPercentualeMensile}", 0, 4, false); // Reddito Percentuale

                    // Riporto sull'Anf 43 il valore della struttura nucleo famigliare
                    stampa.AggiuntiTesto(46, 29, strutturaFamigliaANF, 0, 4, false); // Struttura nucleo famigliare

                    // Riporto sull'Anf 43 il valore del reciproco accordo per la maggiorazione degli assegni
                    stampa.AggiuntiTesto(54, 29, imponibileFamigliaANF.ToString(), 0, 4, false); // Reciproco accordo
                }

                #endregion

                // The finished form of this employee is added to the merger before the next
                // employee is processed.
                merge.AggiungiPdf(stampa.StreamPdf());
            }

            // The merged file is written only once all employees are added. Opening it comes
            // after, so the opened file is complete.
            merge.MergeDocs();

            // Avvio la stampa aprendo il documento
            Varie.ProcessStart(saveFile);
        }

        /// <summary>
        /// Imposta l'anno di reddito antecedente al periodo di richiesta per l'erogazione degli assegni del nucleo familiare.
        /// </summary>
        /// <returns></returns>
        private int calcolaannoreddito()
        {
            // Returns the two-digit income year printed on the family page, counted back from the
            // period start or from the change date.
            int anno;
            int mese;

            // Variabile di impostazione periodo o data variazione di nucleo familiare
            if (PeriodoDaAnf != null)
            {
                // The period start is used when it is set. Otherwise the change date is used, and
                // that date must then have a value.
                mese = PeriodoDaAnf.Value.Month;
                anno = PeriodoDaAnf.Value.Year - 1;
            }
              
            else
            {
                mese = DataVariazioneNucleo.Value.Month;
                anno = DataVariazioneNucleo.Value.Year - 1;
            }

            // Before July the income of two years earlier applies, from July that of the year
            // before. For example, March 2024 gives 2022 and September 2024 gives 2023.
            if (mese < 7)
                anno = anno - 1;

            return anno;
        }

        /// <summary>
        /// Metodo per aggiornare i reddituali inseriti nel campo in base al pulsante scelto all'interno della pagina dati annuali.
        /// </summary>
        private void CambiaAnno(object sender, SelectionChangedEventArgs e)
        {
            // With no annual data loaded there is nothing to refresh.
            if (DatiAnnualiCorrenti == null)
                return;

            // Eseguo la query in base al pulsante
            switch (uccorrente.GetType().ToString())
            {
                // The control shown decides which data is reloaded. An Id of zero or less is a
                // record that is not saved yet, so it is not queried.
                case "RapportiLavoro.UCRapportiLavoroFamiliari":
                    if (DatiAnnualiCorrenti.Id > 0)
                        GetDatiAnnuali();
                    break;
                case "RapportiLavoro.UCDatiAnnuali":
                    if (RapportoDatoAnnualeCorrente.Id > 0)
                        getdatoannualecorrente();
                    break;
            }        
        }

        #endregion


        #region Gestione metodi Wpf

        /// <summary>
        /// Metodo per la gestione dei Rapportilavoroanf.
        /// </summary>
        internal void GestioneRicalcoloAnf()
        {
            RicalcoloAnf = new DatiRicalcoloAnf();
            RicalcoloAnf.IdRapportiLavoroAnf = RapportolavoroanfCorrente.Id;

            //Variabili di impostazione periodo
            RicalcoloAnf.MeseDa = RapportolavoroanfCorrente.MeseInizio / 10000;
            // MeseInizio and MeseFine hold the month times 10000 plus the year. For example, 32024
            // gives month 3 and year 2024.
            RicalcoloAnf.AnnoDa = RapportolavoroanfCorrente.MeseInizio % 10000;
            RicalcoloAnf.MeseA = RapportolavoroanfCorrente.MeseFine / 10000;
            RicalcoloAnf.AnnoA = RapportolavoroanfCorrente.MeseFine % 10000;

            // Metodo per la precompilazione del periodo dell'ANF
            if (InfoGlobali.MeseCorrente != 0)
            {
                // When a current month is set, an end later than the month before the current one
                // is moved back to that month.
                if (RicalcoloAnf.AnnoA > InfoGlobali.AnnoCorrente || (RicalcoloAnf.AnnoA == AnnoCorrente && RicalcoloAnf.MeseA > InfoGlobali.MeseCorrente - 1))
                {
                    RicalcoloAnf.MeseA = InfoGlobali.MeseCorrente - 1;
                    RicalcoloAnf.AnnoA = InfoGlobali.AnnoCorrente;

                    // In January the month before is 0, so it becomes December of the year before.
                    // For example, January 2025 gives an end of December 2024.
                    if (RicalcoloAnf.MeseA == 0)
                    {
                        RicalcoloAnf.MeseA = 12;
                        RicalcoloAnf.AnnoA -= 1;
                    }
                }
            }

            // Istanzio la finestra e recupero i dati inseriti
            WPFRicalcoloAnf window = new WPFRicalcoloAnf(this);
            window.ShowDialog();

            // The selected record is cleared after the dialog closes, so the next recalculation
            // starts from a new selection.
            RapportolavoroanfCorrente = null;
        }

        /// <summary>
        /// Metodo per la gestione ANF43.
        /// </summary>
        private void GestioneANF43()
        {
            // Istanzio la finestra e recupero i dati inseriti
            WPFANF43 window = new WPFANF43(RapportoCorrente);
            // The dialog is modal, so the employment relationship is reloaded only after it closes
            // and shows any changes made in it.
            window.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            window.ShowDialog();

            AggiornaRapportoLavoro();
        }

        /// <summary>
        /// Metodo per la gestione dati ANF.
        /// </summary>
        private void GestioneDatiANF()
        {
            // Istanzio la finestra e recupero i dati inseriti
            WPFDatiAnf window = new WPFDatiAnf(this);
            // The dialog works on this view model and is modal. The reload after it closes shows
            // the data it changed.
            window.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            window.ShowDialog();

            AggiornaRapportoLavoro();
        }

        #endregion
    }
}
