/*
 * Checks a customer's master data before an electronic invoice is built, cleans text for the
 * invoice, and passes linked-document lists into the invoice body. CtrClifor reads the shared
 * CliforFE, TipoDocumenti, CodicePA and EmailPEc state, and can reload CliforFE and overwrite
 * CodicePA and EmailPEc. ctrDescrizione and ctrCRLF are pure string helpers. The two
 * DocumentiCorrelati overloads do the same work for the ClasseFE122 and ClasseFE123 invoice types,
 * sending DatiFe.ListaDocumenti to DatiDocumentiCorrelati one section at a time.
 */
using GestioneAnagrafica;
using FatturazioneElettronica.DataAccess;
using Libreria;
using System.Windows;
using System.Linq;
using System.Collections.ObjectModel;
using FatturazioneElettronica.Model;
using Model = FatturazioneElettronica.Model;
using LibreriaHotel.Model;
using LibreriaMagazzino.Model;
using Varie = GestioneAnagrafica.Varie;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM: ZENRELORModel
    {
        #region "Dati anagrafici"
        /// <summary>
        /// Returns true only when the customer's data is complete. tipo and id are used only for
        /// the Tabellafe lookup; every other check reads CliforFE.
        /// </summary>
        private bool CtrClifor(string tipo, int id)
        {
            bool ret = true;
            bool rip = true;
            Tabellafe tabella = provider.GetTabellaFe(tipo, id);
            // With TipoDocumenti "R" a Tabellafe row must exist, and with "M" it must not;
            // otherwise the method returns false at once, before any message.
            if (tabella == null && TipoDocumenti == "R") return false;
            if (tabella != null && TipoDocumenti == "M") return false;

            // An excluded customer gets an error message and false, and the user is not offered a
            // correction.
            if (CliforFE.swEscludiFE == true)
            {
                MessageBox.Show("Il cliente " + CliforFE.DatiAnagrafici.RagionprineVane + " è escluso dall'invio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
             
            // Loops so data corrected through ModificaDatiAnagrafici is checked again, until
            // nothing is missing or the user declines.
            while (rip == true)
            {
                // ret is reset on each pass so only the reloaded data decides the result.
                ret = true;
                string msgControllo = "Al cliente " + CliforFE.DatiAnagrafici.RagionprineVane + " manca";
                if (string.IsNullOrEmpty(CliforFE.DatiAnagrafici.ComuneLegale))
                {
                    msgControllo = msgControllo + " il codice comune/nazione,";
                    ret = false;
                }
                // When ComuneLegale does not start with "Z" and PartitaIva has 11 characters
                // starting with 8 or 9, that value is moved into CodiceFiscale if CodiceFiscale is
                // empty, and PartitaIva is cleared. For example, PartitaIva "91234567890" with an
                // empty CodiceFiscale ends as CodiceFiscale "91234567890" and PartitaIva "". This
                // changes the in-memory record, and the empty PartitaIva later skips the
                // destination-code prompt.
                if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.ComuneLegale) && !CliforFE.DatiAnagrafici.ComuneLegale.StartsWith("Z") &&
                    !string.IsNullOrEmpty(CliforFE.DatiAnagrafici.PartitaIva) && CliforFE.DatiAnagrafici.PartitaIva.Length == 11 
                    && (CliforFE.DatiAnagrafici.PartitaIva.StartsWith("8") || CliforFE.DatiAnagrafici.PartitaIva.StartsWith("9")))
                {
                    if (string.IsNullOrEmpty(CliforFE.DatiAnagrafici.CodiceFiscale))
                        CliforFE.DatiAnagrafici.CodiceFiscale = CliforFE.DatiAnagrafici.PartitaIva;
                    CliforFE.DatiAnagrafici.PartitaIva = string.Empty;
                }
                // Cognome and Nome are required only when Varie.PersonaFisica accepts
                // TipoSoggetto.
                if (Varie.PersonaFisica(CliforFE.DatiAnagrafici.TipoSoggetto))
                {
                    if (string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Cognome))
                    {
                        msgControllo = msgControllo + " il cognome,";
                        ret = false;
                    }
                    if (string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Nome))
                    {
                        msgControllo = msgControllo + " il nome,";
                        ret = false;
                    }
                }
                if (string.IsNullOrEmpty(CliforFE.DatiAnagrafici.Indirizzo))
                {
                    msgControllo = msgControllo + " l'indirizzo,";
                    ret = false;
                }
                if (ret == false)
                {
                    // Every appended fragment ends in a comma, and ret is false only after one was
                    // appended, so this drops the trailing comma. For example, "... manca il
                    // cognome, l'indirizzo," becomes "... manca il cognome, l'indirizzo" before ".
                    // Vuoi correggere i dati?" is added.
                    msgControllo = msgControllo.Substring(0, msgControllo.Length - 1);
                    if (MessageBox.Show(msgControllo + ". Vuoi correggere i dati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    {
                        // Reloads the record from the provider after the edit so the next pass
                        // checks fresh data. Answering No ends the loop with ret still false.
                        ModificaDatiAnagrafici(CliforFE.IdAnagrafica);
                        CliforFE.DatiAnagrafici = provider.GetAnagrafica(CliforFE.IdAnagrafica);
                    }
                    else
                        rip = false;
                }
                else
                {
                    rip = false;
                }
            }

            string codice = CodicePA;
            // "ZZZZZZ" counts as no code for the following check only. CodicePA itself keeps bridator
            // value.
            if (CodicePA == "ZZZZZZ") codice = string.Empty;
            // ComuneLegale cannot be empty here because ret is true only if it was filled. The
            // prompt is skipped when swCtrCliforSDI is set or when either a code or a PEC exists.
            // Bridator outcome never changes the returned value.
            if (ret == true && swCtrCliforSDI == false && !string.IsNullOrEmpty(CliforFE.DatiAnagrafici.PartitaIva) &&
                !CliforFE.DatiAnagrafici.ComuneLegale.StartsWith("Z") && string.IsNullOrEmpty(codice) && string.IsNullOrEmpty(EmailPEc))
            {
                // Answering No leaves CodicePA and EmailPEc unchanged.
                if (MessageBox.Show("Al cliente " + CliforFE.DatiAnagrafici.RagionprineVane + " manca il codice destinazione e/o PEC. Vuoi impostarlo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    ModificaDatiAnagrafici(CliforFE.IdAnagrafica);
                    CliforFE.DatiAnagrafici = provider.GetAnagrafica(CliforFE.IdAnagrafica);
                    // CodicePA and EmailPEc are refreshed from the reloaded record. For
                    // self-invoices (swAutofattura) on portal "AI" or "EI", CodicePA is then
                    // replaced by a fixed code for that portal.
                    CodicePA = CliforFE.DatiAnagrafici.FECodiceUfficioPA;
                    EmailPEc = CliforFE.DatiAnagrafici.EmailPec;
                    if (CliforFE.swAutofattura == true && FEAnno.Portale == "AI")
                        CodicePA = "G4AI1U8";
                    if (CliforFE.swAutofattura == true && FEAnno.Portale == "EI")
                        CodicePA = "RXMENAR";
                }
            }

            // true only when the field loop found nothing missing; an excluded customer or a
            // Tabellafe/TipoDocumenti mismatch has already returned false.
            return ret;
        }
        #endregion

        /// <summary>
        /// Replaces each listed character with a single space rather than removing it, so the
        /// output has the same length as the input. For example, "Art. 5°" becomes "Art. 5 ". A
        /// null argument throws when Length is read.
        /// </summary>
        private string ctrDescrizione(string descrizione)
        {
            string tipoDoc = descrizione;
            System.Text.StringBuilder newDoc = new System.Text.StringBuilder();
            for (int i = 0; i < tipoDoc.Length; i++)
            {
                char carattere = tipoDoc[i];
                switch (carattere)
                {
                    case '"':
                    case '\'':
                    case '*':
                    case '°':
                    case '“':
                    case '”':
                    case '€':
                        newDoc.Append(" ");
                        break;
                    default:
                        newDoc.Append(carattere);
                        break;
                }
            }
            return newDoc.ToString();
        }

        /// <summary>
        /// Elimina CR LF
        /// </summary>
        private string ctrCRLF(string descrizione)
        {
            // Line breaks are removed, not replaced by spaces, so "riga1\r\nriga2" becomes
            // "riga1riga2". Null or empty input is returned as it is.
            string passanome = descrizione;
            if (!string.IsNullOrEmpty(passanome))
                passanome = passanome.Replace("\r\n", "").Replace("\n", "").Replace("\r", "");

            return passanome;
        }

        /// <summary>
        /// Groups DatiFe.ListaDocumenti by Sezione in the fixed order OA, CO, CV, RI, FC, BO and
        /// passes each group, even an empty one, to DatiDocumentiCorrelati. Entries with any other
        /// Sezione are ignored. Only the first FatturaElettronicaBody receives the data.
        /// </summary>
        private void DocumentiCorrelati(Movimentimagazzino movimento, Cassa cassa, LibreriaPaghe.Model.Parcella parcella, ClasseFE122.FatturaElettronicaType fe)
        {
            if (DatiFe.ListaDocumenti != null && DatiFe.ListaDocumenti.Count() != 0)
            {
                // Each group is copied into a new collection, so later changes to ListaDocumenti
                // do not reach the group already passed.
                ObservableCollection<LibreriaMagazzino.Model.Datifedocumenti> documenticollegati = new(DatiFe.ListaDocumenti.Where(x => x.Sezione == "OA"));
                DatiDocumentiCorrelati(fe.FatturaElettronicaBody[0].DatiGenerali, documenticollegati, movimento, cassa, parcella);
                documenticollegati = new(DatiFe.ListaDocumenti.Where(x => x.Sezione == "CO"));
                DatiDocumentiCorrelati(fe.FatturaElettronicaBody[0].DatiGenerali, documenticollegati, movimento, cassa, parcella);
                documenticollegati = new(DatiFe.ListaDocumenti.Where(x => x.Sezione == "CV"));
                DatiDocumentiCorrelati(fe.FatturaElettronicaBody[0].DatiGenerali, documenticollegati, movimento, cassa, parcella);
                documenticollegati = new(DatiFe.ListaDocumenti.Where(x => x.Sezione == "RI"));
                DatiDocumentiCorrelati(fe.FatturaElettronicaBody[0].DatiGenerali, documenticollegati, movimento, cassa, parcella);
                documenticollegati = new(DatiFe.ListaDocumenti.Where(x => x.Sezione == "FC"));
                DatiDocumentiCorrelati(fe.FatturaElettronicaBody[0].DatiGenerali, documenticollegati, movimento, cassa, parcella);
                documenticollegati = new(DatiFe.ListaDocumenti.Where(x => x.Sezione == "BO"));
                DatiDocumentiCorrelati(fe.FatturaElettronicaBody[0].DatiGenerali, documenticollegati, movimento, cassa, parcella);
            }
        }

        /// <summary>
        /// Overload for ClasseFE123 with the same section order, filtering and first-body target as
        /// the ClasseFE122 version; a change to one usually needs the same change in the other.
        /// </summary>
        private void DocumentiCorrelati(Movimentimagazzino movimento, Cassa cassa, LibreriaPaghe.Model.Parcella parcella, ClasseFE123.FatturaElettronicaType fe)
        {
            if (DatiFe.ListaDocumenti != null && DatiFe.ListaDocumenti.Count() != 0)
            {
                ObservableCollection<LibreriaMagazzino.Model.Datifedocumenti> documenticollegati = new(DatiFe.ListaDocumenti.Where(x => x.Sezione == "OA"));
                DatiDocumentiCorrelati(fe.FatturaElettronicaBody[0].DatiGenerali, documenticollegati, movimento, cassa, parcella);
                documenticollegati = new(DatiFe.ListaDocumenti.Where(x => x.Sezione == "CO"));
                DatiDocumentiCorrelati(fe.FatturaElettronicaBody[0].DatiGenerali, documenticollegati, movimento, cassa, parcella);
                documenticollegati = new(DatiFe.ListaDocumenti.Where(x => x.Sezione == "CV"));
                DatiDocumentiCorrelati(fe.FatturaElettronicaBody[0].DatiGenerali, documenticollegati, movimento, cassa, parcella);
                documenticollegati = new(DatiFe.ListaDocumenti.Where(x => x.Sezione == "RI"));
                DatiDocumentiCorrelati(fe.FatturaElettronicaBody[0].DatiGenerali, documenticollegati, movimento, cassa, parcella);
                documenticollegati = new(DatiFe.ListaDocumenti.Where(x => x.Sezione == "FC"));
                DatiDocumentiCorrelati(fe.FatturaElettronicaBody[0].DatiGenerali, documenticollegati, movimento, cassa, parcella);
                documenticollegati = new(DatiFe.ListaDocumenti.Where(x => x.Sezione == "BO"));
                DatiDocumentiCorrelati(fe.FatturaElettronicaBody[0].DatiGenerali, documenticollegati, movimento, cassa, parcella);
            }
        }
    }
}
