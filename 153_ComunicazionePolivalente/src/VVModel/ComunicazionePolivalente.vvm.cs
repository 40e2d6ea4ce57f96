/*
 * Handles data entry for the NE, NR, DF and FN sections of the communication held in
 * SpesometroCorrente, and searches every section for one counterpart. For each section, a Nuovo or
 * Modifica method loads the current record, its counterpart (CliforCorrente) and the
 * swModificaQuadro flag, and focuses that section's counterpart combo. The matching Aggiorna
 * method then checks the record field by field and stops at the first failed rule with a message.
 * When every rule passes, it saves through provider. On a successful save or delete, the current
 * record is replaced by a blank instance and clcFrontespizio is called. RIcercaClifor builds one
 * flat result list across all sections.
 */
using ComunicazionePolivalente.DataAccess;
using ComunicazionePolivalente.Model;
using Libreria;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
    {
        public void ModificaNE(int Idspesometrofe)
        {
            // First throws if no record in the in-memory NE list has this Id, so the Id must come
            // from that list. The list and SpesometroNECorrente then share the same object, so
            // edits made on the form show in the list before any save.
            SpesometroNECorrente = SpesometroCorrente.ListaQuadroNE.First(x => x.Id == Idspesometrofe);
            // Loads the counterpart for the record's IdClifor and passes the section code, so
            // CliforCorrente matches the record before AggiornaNE copies its name.
            LetturaClifor(SpesometroNECorrente.IdClifor, "NE");
            swModificaQuadro = true;
            UCCPNE.cmbClifor.Focus();
        }

        public void AggiornaNE()
        {
            // The rules run in order and only the first failure is shown. Exactly one of the
            // registration date or the document date must be set, by IsNullOrZero. Example: both
            // empty gives the first message and both filled gives the second.
            if (SpesometroNECorrente.DataRegistrazione.IsNullOrZero() && SpesometroNECorrente.DataDocumento.IsNullOrZero())
            {
                MessageBox.Show("ATTENZIONE !!! Data registrazione/documento obbligatorio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (!SpesometroNECorrente.DataRegistrazione.IsNullOrZero() && !SpesometroNECorrente.DataDocumento.IsNullOrZero())
            {
                MessageBox.Show("ATTENZIONE !!! Indicare data registrazione o datadocumento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (!SpesometroNECorrente.DataRegistrazione.IsNullOrZero() && SpesometroNECorrente.DataRegistrazione.Value.Year != SpesometroCorrente.Anno)
            {
                MessageBox.Show("ATTENZIONE !!! anno data di registrazione <> anno comunicazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (SpesometroNECorrente.DataRegistrazione.IsNullOrZero() && !SpesometroNECorrente.DataDocumento.IsNullOrZero() && SpesometroNECorrente.DataDocumento.Value.Year != SpesometroCorrente.Anno)
            {
                MessageBox.Show("ATTENZIONE !!! anno data di documento <> anno comunicazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (SpesometroNECorrente.Importo.IsNullOrZero() && SpesometroNECorrente.Imposta.IsNullOrZero())
            {
                MessageBox.Show("ATTENZIONE !!! Imputare importo e/o imposta", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (string.IsNullOrEmpty(SpesometroNECorrente.NumeroDocumento))
            {
                MessageBox.Show("ATTENZIONE !!! Numero nota obbligatorio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else
            {
                // Called with amount and tax only after every check above has passed.
                ctrImposta(SpesometroNECorrente.Importo, SpesometroNECorrente.Imposta);
                // Copies the name from the loaded counterpart, so the combo selection must have
                // updated CliforCorrente before saving.
                SpesometroNECorrente.RagionprineVane = CliforCorrente.RagionprineVane;

                // An Id of 0 marks a record that has not been stored yet, so it is added to the
                // in-memory list. A record opened through ModificaNE is already in the list by
                // reference and is not added again.
                if (SpesometroNECorrente.Id == 0) SpesometroCorrente.ListaQuadroNE.Add(SpesometroNECorrente);

                // The provider reports success as a bool. Only then is the form cleared with a
                // blank record and the frontispiece totals recalculated.
                if (provider.AggiornaNE(SpesometroNECorrente))
                {
                    SpesometroNECorrente = new Spesometrone();
                    clcFrontespizio();
                }
            }
        }

        public void CancellaNE()
        {
            // No is the default button, so pressing Enter cancels. Answering No returns before any
            // change is made.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // The record leaves the in-memory list only if the provider delete succeeds. Remove
            // matches the same object that ModificaNE took from the list.
            if (provider.CancellaNE(SpesometroNECorrente))
            {
                SpesometroCorrente.ListaQuadroNE.Remove(SpesometroNECorrente);
                SpesometroNECorrente = new Spesometrone();
                clcFrontespizio();
            }
        }

        public void NuovoNR()
        {
            // Links the new record to the open communication through IdSpesometro and resets the
            // counterpart, so the combo starts empty.
            SpesometroNRCorrente = new Spesometronr();
            SpesometroNRCorrente.IdSpesometro = SpesometroCorrente.Id;
            CliforCorrente = new ClientiFornitori();
            // The flag is set here as in the Modifica methods, once the record and counterpart are
            // ready.
            swModificaQuadro = true;
            UCCPNR.cmbClifor.Focus();
        }

        public void ModificaNR(int Idspesometrofe)
        {
            // Same lookup as ModificaNE on the NR list. An Id not in the list makes First throw.
            SpesometroNRCorrente = SpesometroCorrente.ListaQuadroNR.First(x => x.Id == Idspesometrofe);
            LetturaClifor(SpesometroNRCorrente.IdClifor, "NR");
            swModificaQuadro = true;
            UCCPNR.cmbClifor.Focus();
        }

        public void AggiornaNR()
        {
            // NR asks only for the registration date, with no document date alternative and no
            // document number check.
            if (SpesometroNRCorrente.DataRegistrazione.IsNullOrZero())
            {
                MessageBox.Show("ATTENZIONE !!! Data registrazione obbligatoria", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (SpesometroNRCorrente.DataRegistrazione.Value.Year != SpesometroCorrente.Anno)
            {
                MessageBox.Show("ATTENZIONE !!! anno data di registrazione <> anno comunicazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (SpesometroNRCorrente.Importo.IsNullOrZero() && SpesometroNRCorrente.Imposta.IsNullOrZero())
            {
                MessageBox.Show("ATTENZIONE !!! Imputare importo e/o imposta", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else
            {
                // As in the other sections, runs only once the date and amount checks have passed.
                ctrImposta(SpesometroNRCorrente.Importo, SpesometroNRCorrente.Imposta);
                SpesometroNRCorrente.RagionprineVane = CliforCorrente.RagionprineVane;

                // Id 0 means a new record, which is added to the NR list before the provider save.
                if (SpesometroNRCorrente.Id == 0) SpesometroCorrente.ListaQuadroNR.Add(SpesometroNRCorrente);
                if (provider.AggiornaNR(SpesometroNRCorrente))
                {
                    SpesometroNRCorrente = new Spesometronr();
                    clcFrontespizio();
                }
            }
        }

        public void CancellaNR()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // On a successful delete the record is removed from the list and the form and totals
            // are refreshed.
            if (provider.CancellaNR(SpesometroNRCorrente))
            {
                SpesometroCorrente.ListaQuadroNR.Remove(SpesometroNRCorrente);
                SpesometroNRCorrente = new Spesometronr();
                clcFrontespizio();
            }
        }

        public void NuovoDF()
        {
            // A new DF record bound to the current communication, with an empty counterpart.
            SpesometroDFCorrente = new Spesometrodf();
            SpesometroDFCorrente.IdSpesometro = SpesometroCorrente.Id;
            CliforCorrente = new ClientiFornitori();
            swModificaQuadro = true;
            UCCPDF.cmbClifor.Focus();
        }

        public void ModificaDF(int Idspesometrodf)
        {
            // Same reference lookup as the other Modifica methods, on the DF list.
            SpesometroDFCorrente = SpesometroCorrente.ListaQuadroDF.First(x => x.Id == Idspesometrodf);
            LetturaClifor(SpesometroDFCorrente.IdClifor, "DF");
            swModificaQuadro = true;
            UCCPDF.cmbClifor.Focus();
        }

        public void AggiornaDF()
        {
            // DataOperazione is read without Value, so unlike the NE and NR dates it is not a
            // nullable type.
            if (SpesometroDFCorrente.DataOperazione.IsNullOrZero())
            {
                MessageBox.Show("ATTENZIONE !!! Data operazione obbligatoria", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (SpesometroDFCorrente.DataOperazione.Year != SpesometroCorrente.Anno)
            {
                MessageBox.Show("ATTENZIONE !!! anno data di registrazione <> anno comunicazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (SpesometroDFCorrente.Importo.IsNullOrZero() || SpesometroDFCorrente.Importo < 3600m)
            {
                MessageBox.Show("ATTENZIONE !!! Imputare importo > 3600", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else
            {
                // Copies the counterpart name before saving, as the other sections do.
                SpesometroDFCorrente.RagionprineVane = CliforCorrente.RagionprineVane;

                // Id 0 marks a new record, which is appended to the DF list before the provider
                // call.
                if (SpesometroDFCorrente.Id == 0) SpesometroCorrente.ListaQuadroDF.Add(SpesometroDFCorrente);
                if (provider.AggiornaDF(SpesometroDFCorrente))
                {
                    SpesometroDFCorrente = new Spesometrodf();
                    clcFrontespizio();
                }

            }
        }

        public void CancellaDF()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // The DF list and the form change only if the provider delete succeeds.
            if (provider.CancellaDF(SpesometroDFCorrente))
            {
                SpesometroCorrente.ListaQuadroDF.Remove(SpesometroDFCorrente);
                SpesometroDFCorrente = new Spesometrodf();
                clcFrontespizio();
            }
        }

        public void NuovoFN()
        {
            // A new FN record linked to the open communication, with the counterpart reset.
            SpesometroFNCorrente = new Spesometrofn();
            SpesometroFNCorrente.IdSpesometro = SpesometroCorrente.Id;
            CliforCorrente = new ClientiFornitori();
            swModificaQuadro = true;
            UCCPFN.cmbClifor.Focus();
        }

        public void ModificaFN(int Idspesometrofe)
        {
            // Looks up the FN record by Id in the in-memory list. First throws if it is missing.
            SpesometroFNCorrente = SpesometroCorrente.ListaQuadroFN.First(x => x.Id == Idspesometrofe);
            LetturaClifor(SpesometroFNCorrente.IdClifor, "FN");
            swModificaQuadro = true;
            UCCPFN.cmbClifor.Focus();
        }

        public void AggiornaFN()
        {
            // The same date rules as NE: exactly one of the registration or document date, in the
            // communication year. Unlike NE, there is no document number check afterwards.
            if (SpesometroFNCorrente.DataRegistrazione.IsNullOrZero() && SpesometroFNCorrente.DataDocumento.IsNullOrZero())
            {
                MessageBox.Show("ATTENZIONE !!! Data registrazione/documento obbligatorio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (!SpesometroFNCorrente.DataRegistrazione.IsNullOrZero() && !SpesometroFNCorrente.DataDocumento.IsNullOrZero())
            {
                MessageBox.Show("ATTENZIONE !!! Indicare data registrazione o datadocumento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (!SpesometroFNCorrente.DataRegistrazione.IsNullOrZero() && SpesometroFNCorrente.DataRegistrazione.Value.Year != SpesometroCorrente.Anno)
            {
                MessageBox.Show("ATTENZIONE !!! anno data di registrazione <> anno comunicazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (SpesometroFNCorrente.DataRegistrazione.IsNullOrZero() && !SpesometroFNCorrente.DataDocumento.IsNullOrZero() && SpesometroFNCorrente.DataDocumento.Value.Year != SpesometroCorrente.Anno)
            {
                MessageBox.Show("ATTENZIONE !!! anno data di documento <> anno comunicazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else if (SpesometroFNCorrente.Importo.IsNullOrZero() && SpesometroFNCorrente.Imposta.IsNullOrZero())
            {
                MessageBox.Show("ATTENZIONE !!! Imputare importo e/o imposta", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            else
            {
                // Reached only once both dates and the amount or tax have been validated.
                ctrImposta(SpesometroFNCorrente.Importo, SpesometroFNCorrente.Imposta);
                SpesometroFNCorrente.RagionprineVane = CliforCorrente.RagionprineVane;

                // New FN records (Id 0) go into the list before the provider save.
                if (SpesometroFNCorrente.Id == 0) SpesometroCorrente.ListaQuadroFN.Add(SpesometroFNCorrente);
                if (provider.AggiornaFN(SpesometroFNCorrente))
                {
                    SpesometroFNCorrente = new Spesometrofn();
                    clcFrontespizio();
                }
            }
        }

        public void CancellaFN()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // Removes the FN record from the list and clears the form only after the provider
            // confirms the delete.
            if (provider.CancellaFN(SpesometroFNCorrente))
            {
                SpesometroCorrente.ListaQuadroFN.Remove(SpesometroFNCorrente);
                SpesometroFNCorrente = new Spesometrofn();
                clcFrontespizio();
            }
        }

        internal void RIcercaClifor()
        {
            // A new collection replaces the previous results, so a counterpart with no matches
            // leaves an empty list. Results follow the fixed section order FE, NE, FR, NR, FN, SE,
            // DF, FA, BL, SA and TU, and each section keeps its list order.
            ListaRicerca = new System.Collections.ObjectModel.ObservableCollection<ListaRicerca>();
            foreach (var fe in SpesometroCorrente.ListaQuadroFE.Where(x => x.IdClifor == IdCliforRicerca))
            {
                ListaRicerca o = new ListaRicerca();
                o.Id = fe.Id;
                // TipoQuadro tells sections apart, because Ids from different section lists can be
                // equal. FE takes its document number from NumeroFattura.
                o.TipoQuadro = "FE";
                o.DataRegistrazione = fe.DataRegistrazione;
                o.DataDocumento = fe.DataDocumento;
                o.NumeroDocumento = fe.NumeroFattura;
                ListaRicerca.Add(o);
            }
            foreach (var ne in SpesometroCorrente.ListaQuadroNE.Where(x => x.IdClifor == IdCliforRicerca))
            {
                ListaRicerca o = new ListaRicerca();
                o.Id = ne.Id;
                o.TipoQuadro = "NE";
                o.DataRegistrazione = ne.DataRegistrazione;
                o.DataDocumento = ne.DataDocumento;
                o.NumeroDocumento = ne.NumeroDocumento;
                ListaRicerca.Add(o);
            }
            // FR entries carry dates but no document number.
            foreach (var fr in SpesometroCorrente.ListaQuadroFR.Where(x => x.IdClifor == IdCliforRicerca))
            {
                ListaRicerca o = new ListaRicerca();
                o.Id = fr.Id;
                o.TipoQuadro = "FR";
                o.DataRegistrazione = fr.DataRegistrazione;
                o.DataDocumento = fr.DataDocumento;
                ListaRicerca.Add(o);
            }
            // NR entries likewise carry only the two dates.
            foreach (var nr in SpesometroCorrente.ListaQuadroNR.Where(x => x.IdClifor == IdCliforRicerca))
            {
                ListaRicerca o = new ListaRicerca();
                o.Id = nr.Id;
                o.TipoQuadro = "NR";
                o.DataRegistrazione = nr.DataRegistrazione;
                o.DataDocumento = nr.DataDocumento;
                ListaRicerca.Add(o);
            }
            foreach (var fn in SpesometroCorrente.ListaQuadroFN.Where(x => x.IdClifor == IdCliforRicerca))
            {
                ListaRicerca o = new ListaRicerca();
                o.Id = fn.Id;
                o.TipoQuadro = "FN";
                o.DataRegistrazione = fn.DataRegistrazione;
                o.DataDocumento = fn.DataDocumento;
                o.NumeroDocumento = fn.NumeroDocumento;
                ListaRicerca.Add(o);
            }
            foreach (var fs in SpesometroCorrente.ListaQuadroSE.Where(x => x.IdClifor == IdCliforRicerca))
            {
                ListaRicerca o = new ListaRicerca();
                o.Id = fs.Id;
                o.TipoQuadro = "SE";
                o.DataRegistrazione = fs.DataRegistrazione;
                o.DataDocumento = fs.DataDocumento;
                o.NumeroDocumento = fs.NumeroFattura;
                ListaRicerca.Add(o);
            }
            // DF has one date, DataOperazione, which is placed in the DataRegistrazione column.
            foreach (var df in SpesometroCorrente.ListaQuadroDF.Where(x => x.IdClifor == IdCliforRicerca))
            {
                ListaRicerca o = new ListaRicerca();
                o.Id = df.Id;
                o.TipoQuadro = "DF";
                o.DataRegistrazione = df.DataOperazione;
                ListaRicerca.Add(o);
            }
            foreach (var fa in SpesometroCorrente.ListaQuadroFA.Where(x => x.IdClifor == IdCliforRicerca))
            {
                ListaRicerca o = new ListaRicerca();
                o.Id = fa.Id;
                o.TipoQuadro = "FA";
                // FA shows operation counts instead of dates, converted with ToInt.
                o.OperazioniAttive = fa.NumeroOperazioniAttive.ToInt();
                o.OperazioniPassive = fa.NumeroOperazioniPassive.ToInt();
                ListaRicerca.Add(o);
            }
            foreach (var fa in SpesometroCorrente.ListaQuadroBL.Where(x => x.IdClifor == IdCliforRicerca))
            {
                ListaRicerca o = new ListaRicerca();
                o.Id = fa.Id;
                o.TipoQuadro = "BL";
                // BL entries carry only the two non-resident flags.
                o.swNonResidenti = fa.swNonResidente;
                o.swAcqNonResidenti = fa.swAcquistiNonResidente;
                ListaRicerca.Add(o);
            }
            foreach (var fa in SpesometroCorrente.ListaQuadroSA.Where(x => x.IdClifor == IdCliforRicerca))
            {
                ListaRicerca o = new ListaRicerca();
                o.Id = fa.Id;
                o.TipoQuadro = "SA";
                // SA has a single count, which is placed in the OperazioniAttive column.
                o.OperazioniAttive = fa.NumeroOperazioni;
                ListaRicerca.Add(o);
            }
            foreach (var fa in SpesometroCorrente.ListaQuadroTU.Where(x => x.IdClifor == IdCliforRicerca))
            {
                ListaRicerca o = new ListaRicerca();
                o.Id = fa.Id;
                o.TipoQuadro = "TU";
                // TU, like FE and SE, takes its document number from NumeroFattura.
                o.DataRegistrazione = fa.DataRegistrazione;
                o.DataDocumento = fa.DataDocumento;
                o.NumeroDocumento = fa.NumeroFattura;
                ListaRicerca.Add(o);
            }
        }
    }
}
