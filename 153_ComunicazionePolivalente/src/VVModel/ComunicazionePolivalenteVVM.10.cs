/*
 * Imports the year's hotel cash receipts into the current communication record, and provides three
 * commands for updating customers, updating journal entries and printing. InizioAcquisizioneHotel
 * is a BackgroundWorker DoWork handler. It finds the year's record and removes the rows that
 * earlier imports tagged "H" from sections DF, SA, BL and FN. It then resolves each receipt to a
 * customer, chooses a section and sums the VAT lines, saves the new rows and refreshes the record.
 * FineAcquisizioneHotel reports the result and sets swAbilita back to true. AggiornaClifor,
 * AggiornaPN and StampaComunicazione accept only years 2014 to 2016 and set swAbilita to false
 * while they work.
 */
using ComunicazionePolivalente.DataAccess;
using ComunicazionePolivalente.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using ClientiFornitori = ComunicazionePolivalente.Model.ClientiFornitori;

namespace ComunicazionePolivalente.VVModel;

public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
{
    /// <summary>
    /// Runs off the UI thread and reads shared view-model state: ListaSpesometro,
    /// ListaClientiFornitori, ListaCodiciIva, AnnoAcquisizione and ModelloAcquisizione must already
    /// be loaded or set when the worker starts.
    /// </summary>
    private void InizioAcquisizioneHotel(object sender, DoWorkEventArgs e)
    {
        Spesometrodf spesometrodf = default(Spesometrodf);
        ComunicazionePolivalente.Model.Cassa rigaCassa = default(ComunicazionePolivalente.Model.Cassa);
        ObservableCollection<ComunicazionePolivalente.Model.Cassa> listaConti = null;
        string codiceCatastaleComuneIntestatario = default(string);
        ErroriElaborazioni = ErroriElaborazioni + "Cancellazione vecchia aquisizione" + Environment.NewLine;
        // Takes the first record for the year whose type is U or A, so the accounting import must
        // have created one first. If none exists, the method returns before anything is deleted.
        SpesometroCorrente = ListaSpesometro.FirstOrDefault((Spesometro x) => x.Anno == AnnoAcquisizione && (x.TipoSpesometro == "U" || x.TipoSpesometro == "A"));
        if (SpesometroCorrente == null)
        {
            MessageBox.Show("Aquisire prima dalla contabilità", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Information);
            // An early return is a normal end for the worker, so FineAcquisizioneHotel still shows
            // its end message and sets swAbilita back to true.
            return;
        }
        // Sections are cleared only of rows with Provenienza "H", the rows this import creates.
        // Rows from other sources stay, so running the import again replaces bridator own output
        // instead of doubling it.
        foreach (Spesometrodf item in from x in SpesometroCorrente.ListaQuadroDF
                                      where x.Provenienza == "H"
                                      select x)
        {
            // The deletions go to storage only. The in-memory list is not changed inside this
            // loop, because changing a collection while enumerating it would throw.
            provider.CancellaDF(item);
        }
        // Replaces the section with a new collection that holds only the rows from other sources.
        // The deleted "H" rows are now gone both from storage and from memory.
        SpesometroCorrente.ListaQuadroDF = new ObservableCollection<Spesometrodf>(from x in SpesometroCorrente.ListaQuadroDF
                                                                                  where x.Provenienza != "H"
                                                                                  select x);
        foreach (Spesometrosa item2 in from x in SpesometroCorrente.ListaQuadroSA
                                       where x.Provenienza == "H"
                                       select x)
        {
            provider.CancellaSA(item2);
        }
        SpesometroCorrente.ListaQuadroSA = new ObservableCollection<Spesometrosa>(from x in SpesometroCorrente.ListaQuadroSA
                                                                                   where x.Provenienza != "H"
                                                                                   select x);
        foreach (Spesometrobl item3 in from x in SpesometroCorrente.ListaQuadroBL
                                       where x.Provenienza == "H"
                                       select x)
        {
            provider.CancellaBL(item3);
        }
        SpesometroCorrente.ListaQuadroBL = new ObservableCollection<Spesometrobl>(from x in SpesometroCorrente.ListaQuadroBL
                                                                                   where x.Provenienza != "H"
                                                                                   select x);
        foreach (Spesometrofn item4 in from x in SpesometroCorrente.ListaQuadroFN
                                       where x.Provenienza == "H"
                                       select x)
        {
            provider.CancellaFN(item4);
        }
        SpesometroCorrente.ListaQuadroFN = new ObservableCollection<Spesometrofn>(from x in SpesometroCorrente.ListaQuadroFN
                                                                                   where x.Provenienza != "H"
                                                                                   select x);
        ErroriElaborazioni = ErroriElaborazioni + "Lettura registrazioni" + Environment.NewLine;
        listaConti = new ObservableCollection<ComunicazionePolivalente.Model.Cassa>();
        // The empty collection created on the line above is discarded and replaced by the
        // provider's receipts for the year.
        listaConti = provider.GetCassa(AnnoAcquisizione);
        using (IEnumerator<ComunicazionePolivalente.Model.Cassa> enumerator = listaConti.GetEnumerator())
        {
            while (enumerator.MoveNext())
            {
                // idcliente stays 0 when the receipt has neither a customer id nor a holder's
                // registry id. The lookup below then decides whether the receipt is skipped.
                int idcliente = 0;
                rigaCassa = enumerator.Current;
                // A customer id on the receipt takes priority. Otherwise the customer is looked up
                // through the holder's registry id.
                if (!rigaCassa.IdCliente.IsNullOrZero())
                {
                    idcliente = rigaCassa.IdCliente.Value;
                }
                else if (!rigaCassa.IdAnagraficaIntestatario.IsNullOrZero())
                {
                    ClientiFornitori clifor = ListaClientiFornitori.FirstOrDefault((ClientiFornitori x) => x.IdAnagrafica == rigaCassa.IdAnagraficaIntestatario);
                    if (clifor != null)
                    {
                        idcliente = clifor.Id;
                    }
                    else
                    {
                        // No customer exists for the holder, so one is created with the next
                        // "CLIFOR" number and flagged for the communication. It is added to
                        // ListaClientiFornitori so that later receipts for the same holder find it
                        // instead of creating another.
                        clifor = new ClientiFornitori();
                        clifor.Codice = Libreria.Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
                        clifor.IdAnagrafica = rigaCassa.IdAnagraficaIntestatario.Value;
                        clifor.swSpesometro = true;
                        provider.AggiungiClifor(clifor);
                        // idcliente takes clifor.Id as it stands after AggiungiClifor returns. The
                        // lookup on the next step needs that value to find the new customer.
                        idcliente = clifor.Id;
                        ListaClientiFornitori.Add(clifor);
                    }
                }
                // The receipt is skipped with a logged message when no customer has this id, or
                // when the customer is not flagged for the communication.
                CliforCorrente = ListaClientiFornitori.FirstOrDefault((ClientiFornitori x) => x.Id == idcliente);
                if (CliforCorrente == null || !CliforCorrente.swSpesometro.GetValueOrDefault())
                {
                    ErroriElaborazioni = ErroriElaborazioni + "Manca intestataio conto data : " + rigaCassa.DataDocumento.ToShortDateString() + " numero : " + rigaCassa.NumeroDocumento + Environment.NewLine;
                    continue;
                }
                Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);
                // Uses the birth place only for a natural person for whom ctrEstero returns true.
                // Companies, and natural persons for whom it returns false, use the legal town.
                codiceCatastaleComuneIntestatario = ((!GestioneAnagrafica.Varie.PersonaFisica(anagrafica.TipoSoggetto) || !ctrEstero(anagrafica)) ? anagrafica.ComuneLegale : anagrafica.LuogoNascita);
                // A town code that is not in the list becomes an empty Comuni. Bridator CodiceErario is
                // taken as zero, so the customer is treated as resident.
                GestioneAnagrafica.Model.Comuni comuni = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault((GestioneAnagrafica.Model.Comuni x) => x.CodiceCatastale == codiceCatastaleComuneIntestatario) ?? new GestioneAnagrafica.Model.Comuni();
                // The section follows the model and residence. Model U gives SA for a resident
                // customer (CodiceErario 0) and BL otherwise. Model A gives DF for a resident
                // customer and FN otherwise. Any other model leaves text empty, and the second
                // switch then adds nothing for the receipt.
                string text = string.Empty;
                switch (ModelloAcquisizione)
                {
                    case "U":
                        text = "SA";
                        if (comuni.CodiceErario != 0)
                        {
                            text = "BL";
                        }
                        break;
                    case "A":
                        text = "DF";
                        if (comuni.CodiceErario != 0)
                        {
                            text = "FN";
                        }
                        break;
                }
                decimal num = 0m;
                decimal num2 = 0m;
                // Only VAT lines whose code has a nonzero TipoOperazione are summed. First throws
                // when a line's VAT code is missing from ListaCodiciIva, which ends the import
                // with that exception. Example: lines of 100.60 + 22.50 and 10.00 + 0 on a code
                // with TipoOperazione 0 give num 100.60 and num2 22.50.
                foreach (ComunicazionePolivalente.Model.Cassaiva item5 in rigaCassa.ListaIva)
                {
                    Codiciiva obj = ListaCodiciIva.First((Codiciiva x) => x.Codice == item5.CodiceIva);
                    if (!obj.TipoOperazione.IsNullOrZero())
                    {
                        num += item5.Imponibile;
                        num2 += item5.Imposta.ToDecimal();
                    }
                }
                switch (text)
                {
                    case "DF":
                        spesometrodf = new Spesometrodf();
                        spesometrodf.IdSpesometro = SpesometroCorrente.Id;
                        spesometrodf.IdClifor = idcliente;
                        spesometrodf.DataOperazione = rigaCassa.DataDocumento;
                        spesometrodf.Provenienza = "H";
                        // DF gets one row per receipt, and each part is truncated before the parts
                        // are added. Example: 100.60 and 22.50 give 100 + 22 = 122, where
                        // truncating the sum 123.10 would give 123.
                        spesometrodf.Importo = Math.Truncate(num) + Math.Truncate(num2);
                        SpesometroDFCorrente = spesometrodf;
                        SpesometroCorrente.ListaQuadroDF.Add(SpesometroDFCorrente);
                        break;
                    case "SA":
                        // SA is one row per customer for the year. Later receipts for the same
                        // customer find the existing row and add to bridator count and total.
                        SpesometroSACorrente = SpesometroCorrente.ListaQuadroSA.FirstOrDefault((Spesometrosa x) => x.IdClifor == idcliente);
                        if (SpesometroSACorrente == null)
                        {
                            SpesometroSACorrente = new Spesometrosa();
                            SpesometroSACorrente.IdSpesometro = SpesometroCorrente.Id;
                            SpesometroSACorrente.IdClifor = idcliente;
                            SpesometroSACorrente.Provenienza = "H";
                            SpesometroCorrente.ListaQuadroSA.Add(SpesometroSACorrente);
                        }
                        // Each receipt counts as one operation, whatever bridator number of VAT lines.
                        // The total includes both taxable amount and tax and is not truncated.
                        SpesometroSACorrente.NumeroOperazioni++;
                        SpesometroSACorrente.ImportoComplessivo += num;
                        SpesometroSACorrente.ImportoComplessivo += num2;
                        break;
                    case "BL":
                        // BL, like SA, keeps one row per customer. It is looked up among all rows
                        // of the section, including rows from other sources.
                        SpesometroBLCorrente = SpesometroCorrente.ListaQuadroBL.FirstOrDefault((Spesometrobl x) => x.IdClifor == idcliente);
                        if (SpesometroBLCorrente == null)
                        {
                            SpesometroBLCorrente = new Spesometrobl();
                            SpesometroBLCorrente.IdSpesometro = SpesometroCorrente.Id;
                            SpesometroBLCorrente.IdClifor = idcliente;
                            SpesometroBLCorrente.Provenienza = "H";
                            // Rows created here are always marked non-resident, because BL is only
                            // reached when the town's CodiceErario is nonzero.
                            SpesometroBLCorrente.swNonResidente = true;
                            SpesometroCorrente.ListaQuadroBL.Add(SpesometroBLCorrente);
                        }
                        // Taxable amount and tax go to separate active fields through
                        // AggiungiValore, one call per receipt.
                        SpesometroBLCorrente.AttiveImporto = SpesometroBLCorrente.AttiveImporto.AggiungiValore(num);
                        SpesometroBLCorrente.AttiveImposta = SpesometroBLCorrente.AttiveImposta.AggiungiValore(num2);
                        break;
                    case "FN":
                        // FN gets one row per receipt, with its own document date and number.
                        // Taxable amount and tax are each truncated and stored separately.
                        SpesometroFNCorrente = new Spesometrofn();
                        SpesometroFNCorrente.IdSpesometro = SpesometroCorrente.Id;
                        SpesometroFNCorrente.IdClifor = idcliente;
                        SpesometroFNCorrente.DataDocumento = rigaCassa.DataDocumento;
                        SpesometroFNCorrente.NumeroDocumento = rigaCassa.NumeroDocumento.ToString();
                        SpesometroFNCorrente.Provenienza = "H";
                        SpesometroFNCorrente.Importo = Math.Truncate(num);
                        SpesometroFNCorrente.Imposta = Math.Truncate(num2);
                        // When the truncated taxable amount is zero, the document number is
                        // blanked. Example: a taxable amount of 0.80 truncates to 0, so the row
                        // keeps its date but has an empty number.
                        if (SpesometroFNCorrente.Importo.IsNullOrZero())
                        {
                            SpesometroFNCorrente.NumeroDocumento = string.Empty;
                        }
                        SpesometroCorrente.ListaQuadroFN.Add(SpesometroFNCorrente);
                        break;
                }
            }
        }
        // Only rows with Id 0 are sent to the save calls, and their IdSpesometro is set again just
        // before each save.
        foreach (Spesometrodf item6 in from x in SpesometroCorrente.ListaQuadroDF
                                       where x.Id == 0
                                       select x)
        {
            item6.IdSpesometro = SpesometroCorrente.Id;
            provider.AggiornaDF(item6);
        }
        foreach (Spesometrosa item7 in from x in SpesometroCorrente.ListaQuadroSA
                                       where x.Id == 0
                                       select x)
        {
            item7.IdSpesometro = SpesometroCorrente.Id;
            provider.AggiornaSA(item7);
        }
        foreach (Spesometrobl item8 in from x in SpesometroCorrente.ListaQuadroBL
                                       where x.Id == 0
                                       select x)
        {
            item8.IdSpesometro = SpesometroCorrente.Id;
            provider.AggiornaBL(item8);
        }
        foreach (Spesometrofn item9 in from x in SpesometroCorrente.ListaQuadroFN
                                       where x.Id == 0
                                       select x)
        {
            item9.IdSpesometro = SpesometroCorrente.Id;
            provider.AggiornaFN(item9);
        }
        // The TA section is replaced by an empty one before clcFrontespizio and LetturaSpesometro
        // run, in that order.
        SpesometroCorrente.QuadroTA = new Spesometrota();
        clcFrontespizio();
        LetturaSpesometro();
    }

    /// <summary>
    /// Runs when InizioAcquisizioneHotel ends. An exception thrown there arrives here in e.Error
    /// and is rethrown, so the end message and the re-enabling are reached only after an import
    /// with no exception.
    /// </summary>
    private void FineAcquisizioneHotel(object sender, RunWorkerCompletedEventArgs e)
    {
        if (e.Error != null)
        {
            throw e.Error;
        }
        MessageBox.Show("Fine acquisizione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        swAbilita = true;
    }

    /// <summary>
    /// Writes the whole in-memory customer list through the provider on the calling thread.
    /// </summary>
    internal void AggiornaClifor()
    {
        // The year must be between 2014 and 2016 inclusive. A year outside that range, or a No
        // answer, returns before swAbilita is touched.
        if (AnnoUtilita < 2014)
        {
            MessageBox.Show("L'anno deve essere > 2013", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
            return;
        }
        if (AnnoUtilita > 2016)
        {
            MessageBox.Show("L'anno deve essere < 2017", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
            return;
        }
        if (MessageBox.Show("Confermi aggiornamento clienti/fornitori ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) != MessageBoxResult.Yes)
        {
            return;
        }
        swAbilita = false;
        provider.AggiornaClifor(ListaClientiFornitori);
        MessageBox.Show("Fine aggiornamento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        swAbilita = true;
    }

    internal void AggiornaPN()
    {
        // A register C entry keeps its NoleggioLeasing only when its total is above this value.
        int num = 3600;
        if (AnnoUtilita < 2014)
        {
            MessageBox.Show("L'anno deve essere > 2013", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
            return;
        }
        if (AnnoUtilita > 2016)
        {
            MessageBox.Show("L'anno deve essere < 2017", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
            return;
        }
        if (MessageBox.Show("Confermi aggiornamento della prima nota ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) != MessageBoxResult.Yes)
        {
            return;
        }
        swAbilita = false;
        ObservableCollection<Primanota> observableCollection = new ObservableCollection<Primanota>();
        // The empty collection created on the line above is replaced by the year's journal entries
        // from the provider.
        observableCollection = provider.LeggiPN(AnnoUtilita);
        using (IEnumerator<Primanota> enumerator = observableCollection.GetEnumerator())
        {
            while (enumerator.MoveNext())
            {
                Primanota pn = enumerator.Current;
                // An entry with no counterpart is left unchanged, but it is still saved at the end
                // of the loop.
                if (!pn.Contropartita.IsNullOrZero())
                {
                    // First throws when the counterpart id is missing from ListaClientiFornitori,
                    // which stops the loop and leaves swAbilita false.
                    CliforCorrente = ListaClientiFornitori.First((ClientiFornitori x) => x.Id == pn.Contropartita);
                    if (CliforCorrente.swSpesometro.GetValueOrDefault())
                    {
                        // A customer flagged for the communication passes bridator blacklist type and
                        // flag to the entry. The remaining flags are then cleared where the
                        // register or causal rules out the operation.
                        pn.TipoBlackList = CliforCorrente.TipoBlackList;
                        pn.swSpesometro = CliforCorrente.swSpesometro;
                        // First also throws when the entry's causal id is missing from
                        // ListaCausali.
                        Causalicontabili causalicontabili = ListaCausali.First((Causalicontabili x) => x.Id == pn.IdCausaleContabile);
                        CliforCorrente = ListaClientiFornitori.First((ClientiFornitori x) => x.Id == pn.Contropartita);
                        // NoleggioLeasing survives only on register V entries and on register C
                        // entries above 3600. Example: C at 4000 keeps it, while C at exactly 3600
                        // and any register A entry lose it.
                        if (!(pn.RegistroIva == "C" && pn.TotaleRegistrazione > num) && pn.RegistroIva != "V")
                        {
                            pn.NoleggioLeasing = string.Empty;
                        }
                        Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);
                        // For register A, swSanMarino is set to whether the legal town is "Z130".
                        // Entries in other registers keep their current value.
                        if (pn.RegistroIva == "A" && anagrafica.ComuneLegale != "Z130")
                        {
                            pn.swSanMarino = false;
                        }
                        if (pn.RegistroIva == "A" && anagrafica.ComuneLegale == "Z130")
                        {
                            pn.swSanMarino = true;
                        }
                        // swOperazioniTurismo can stay true only on register V entries.
                        if (pn.RegistroIva != "V")
                        {
                            pn.swOperazioniTurismo = false;
                        }
                        // swAutoFattura is cleared when the causal's register is C, when the
                        // causal is reverse charge, or when the legal town is empty or starts with
                        // "Z". Otherwise it is cleared only when the customer has
                        // swSchedaRiepilogativa set, and in every other case the entry keeps its
                        // value.
                        if (causalicontabili.RegistroIVA != "C" && !causalicontabili.swReverseCharge.GetValueOrDefault() && !string.IsNullOrEmpty(anagrafica.ComuneLegale) && !anagrafica.ComuneLegale.StartsWith("Z"))
                        {
                            if (CliforCorrente.swSchedaRiepilogativa.GetValueOrDefault())
                            {
                                pn.swAutoFattura = false;
                            }
                        }
                        else
                        {
                            pn.swAutoFattura = false;
                        }
                    }
                    else
                    {
                        // A counterpart that is not flagged for the communication has all bridator
                        // communication fields on the entry cleared.
                        pn.TipoBlackList = string.Empty;
                        pn.swSpesometro = false;
                        pn.NoleggioLeasing = string.Empty;
                        pn.swSanMarino = false;
                        pn.swOperazioniTurismo = false;
                        pn.swAutoFattura = false;
                    }
                }
                // Every entry read for the year is saved, whether or not any field changed.
                provider.AggiornaPn(pn);
            }
        }
        MessageBox.Show("Fine aggiornamento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        swAbilita = true;
    }

    /// <summary>
    /// Checks AnnoStampa with the same range as the other commands, then runs the print on a
    /// BackgroundWorker handled by InizioStampaComunicazione and FineStampaComunicazione.
    /// </summary>
    internal void StampaComunicazione()
    {
        if (AnnoStampa < 2014)
        {
            MessageBox.Show("L'anno deve essere > 2013", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
            return;
        }
        if (AnnoStampa > 2016)
        {
            MessageBox.Show("L'anno deve essere < 2017", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
            return;
        }
        // swAbilita is set to false before the worker starts, so it is already false while the
        // print runs.
        swAbilita = false;
        BackgroundWorker backgroundWorker = new BackgroundWorker();
        backgroundWorker.DoWork += InizioStampaComunicazione;
        backgroundWorker.RunWorkerCompleted += FineStampaComunicazione;
        backgroundWorker.RunWorkerAsync();
    }
}
