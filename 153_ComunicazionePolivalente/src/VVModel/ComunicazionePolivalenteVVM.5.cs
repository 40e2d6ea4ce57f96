/*
 * Validates the registry data of the subjects in a communication, builds and shows a printed list
 * of every quadro row, and decides when the save and delete commands of each quadro are enabled.
 * The ctr* checks read the shared CliforCorrente and append messages to the shared resoconto
 * string instead of returning a result, so callers must set CliforCorrente first and read
 * resoconto afterwards. ElencoFrontespizio walks every quadro list of SpesometroCorrente, flattens
 * each row into a Model.Elenco record, sorts the records and passes them, with company header
 * parameters, to a report. The Abilita* predicates only ever clear an enabled flag, so their
 * checks can run in any order. NuovoFA and ModificaFA set the current FA row and subject that
 * those predicates then inspect.
 */
using ComunicazionePolivalente.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using GestioneAnagrafica.DataAccess;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM
    {
        /// <summary>
        /// Checks the shape of CliforCorrente.CodiceFiscale under the given quadro label: exactly
        /// 16 characters, the first six letters, the remaining ten letters or digits. Only the
        /// first failing rule adds a line to resoconto. CodiceFiscale must not be null, since its
        /// Length is read directly.
        /// </summary>
        private void ctrCodiceFiscaleItalia(string quadro)
        {
            if (CliforCorrente.CodiceFiscale.Length != 16)
            {
                // Length is checked first, so a wrong-length code gets only the length message and
                // never reaches the character checks.
                resoconto = resoconto + quadro + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Codice fiscale: lunghezza errati" + Environment.NewLine;
            }
            else
            {
                // Example: "ABCDEF12G34H567I" passes both loops, while "ABC1EF12G34H567I" fails at
                // x = 3 and returns after a single message.
                for (int x = 0; x < 6; x++)
                {
                    // char.IsLetter and char.IsLetterOrDigit accept any Unicode letter or digit,
                    // not only ASCII A-Z and 0-9.
                    if (char.IsLetter(CliforCorrente.CodiceFiscale, x) == false)
                    {
                        resoconto = resoconto + quadro + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Codice fiscale: caratteri errati" + Environment.NewLine;
                        return;
                    }
                }
                for (int y = 6; y < CliforCorrente.CodiceFiscale.Length; y++)
                {
                    if (char.IsLetterOrDigit(CliforCorrente.CodiceFiscale, y) == false)
                    {
                        resoconto = resoconto + quadro + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Codice fiscale: caratteri errati" + Environment.NewLine;
                        return;
                    }
                }
            }
        }

        /// <summary>
        /// Checks that partitaiva is exactly 11 digits. tipocontrollo is the label placed in the
        /// message, so the same check can serve different fields. The subject code in the message
        /// still comes from CliforCorrente.
        /// </summary>
        private void ctrPartitaIvaItalia(string quadro, string partitaiva, string tipocontrollo)
        {
            if (partitaiva.Length != 11)
            {
                resoconto = resoconto + quadro + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " " + tipocontrollo + ": lunghezza errati" + Environment.NewLine;
            }
            else
            {
                // Example: "0123456789A" has the right length but fails at x = 10, and the return
                // stops after that first message.
                for (int x = 0; x < 11; x++)
                {
                    if (char.IsDigit(partitaiva, x) == false)
                    {
                        resoconto = resoconto + quadro + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " " + tipocontrollo + ": caratteri errati" + Environment.NewLine;
                        return;
                    }
                }
            }
        }

        /// <summary>
        /// Checks a foreign subject's registry data and then looks up bridator municipality or state
        /// code. Messages are appended to resoconto and nothing is returned.
        /// </summary>
        private void CtrCliforEstero(string quadro)
        {
            // The subject's full registry record is loaded by IdAnagrafica, and the lines below
            // read its fields directly.
            Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);
            string codicecomune = string.Empty;
            // Natural persons need surname, name, a non-zero birth date and a birth place. Other
            // subjects need a legal municipality and a full address. Each branch adds at most one
            // message, with no trailing newline.
            if (GestioneAnagrafica.Varie.PersonaFisica(anagrafica.TipoSoggetto) == true)
            {
                // !string.IsNullOrEmpty(x) == false is the same as string.IsNullOrEmpty(x), so an
                // empty or null surname or name triggers the message.
                if (!string.IsNullOrEmpty(anagrafica.Cognome) == false
                    || !string.IsNullOrEmpty(anagrafica.Nome) == false
                    || FunzioniNumeriche.IsNullOrZero(anagrafica.DataNascita) == true
                    || string.IsNullOrEmpty(anagrafica.LuogoNascita) == true)
                    resoconto = resoconto + quadro + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + "Mancanza di dati anagrafici persona fisica";

                // For a natural person, LocalitaLegale is the value matched against
                // CodiceCatastale below. For other subjects, ComuneLegale is used.
                codicecomune = anagrafica.LocalitaLegale;
            }
            else
            {
                if (string.IsNullOrEmpty(anagrafica.ComuneLegale) == true || string.IsNullOrEmpty(anagrafica.IndirizzoLegaleCompleto) == true)
                    resoconto = resoconto + quadro + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + "Mancanza del comune e/o indirizzo";

                codicecomune = anagrafica.ComuneLegale;
            }

            // The first municipality whose CodiceCatastale equals the chosen code is used. When
            // none matches, comune is null and neither check below adds a message.
            Comuni comune = RicercaComuneProvider.ListaComuni.Where(x => x.CodiceCatastale == codicecomune).FirstOrDefault();

            if (comune != null && comune.CodiceErario == 0)
                resoconto = resoconto + quadro + " - Soggetto " + CliforCorrente.Codice.ToString("000000") +
                    " Stato di nascita con corretto";
            // A CodiceErario of 37 adds the San Marino message for every TipoSpesometro except
            // "S".
            if (comune != null && SpesometroCorrente.TipoSpesometro != "S" && comune.CodiceErario == 37)
                resoconto = resoconto + quadro + " - Soggetto " + CliforCorrente.Codice.ToString("000000") +
                    " Utilizzo di soggetto residente in San Marino";
        }

        /// <summary>
        /// Flags a row whose tax exceeds the tax computed on the same amount at rate "22" and
        /// rounded to whole units. Null or zero amounts are skipped entirely.
        /// </summary>
        private void ctrImposta(decimal? importo, decimal? imposta, string quadro)
        {
            if (!FunzioniNumeriche.IsNullOrZero(importo))
            {
                decimal? impostaMax = FunzioniNumeriche.Arrotonda(Libreria.Varie.CalcoloImposta(importo.Value, "22" /*aliquota max*/, false), 0);
                // Comparing a null imposta yields false, so a missing tax is never flagged.
                // Example: if impostaMax comes out as 220, an imposta of 221 is reported and 220
                // is not.
                if (imposta > impostaMax)
                    resoconto = resoconto + quadro + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Imposta superiore all'aliquota massima";
            
            }
        }

        /// <summary>
        /// Builds the printable list of all quadro rows and opens the report. It clears resoconto
        /// and overwrites CliforCorrente with each row's subject, which leaves CliforCorrente set
        /// to the subject of the last row processed.
        /// </summary>
        private void ElencoFrontespizio()
        {
            resoconto = string.Empty;
            // Each quadro loop below follows the same pattern: find the row's subject, create a
            // fresh Model.Elenco, copy that quadro's fields into it and add it.
            var Elenco = new ObservableCollection<Model.Elenco>();

            var riga = new Model.Elenco();

            //Fattura
            foreach (var item in SpesometroCorrente.ListaQuadroFE)
            {
                // First throws InvalidOperationException if no entry of ListaClientiFornitori has
                // the row's IdClifor, which aborts the whole report.
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);

                riga = new Model.Elenco();

                riga.Quadro = "FE";
                riga.CodiceClifor = CliforCorrente.Codice;
                riga.swDocumentoRiepilogativo = item.swDocumentoRiepilogativo;
                riga.Noleggio = item.NoleggioLeasing;
                riga.swIvaNonEsposta = item.swIvaNonEsposta;
                riga.swAutoFattura = item.swAutoFattura;
                riga.DataRegistrazione = item.DataRegistrazione;
                riga.DataDocumento = item.DataDocumento;
                riga.NumeroFattura = item.NumeroFattura;
                // FE, NE, FN and TU rows fill the Attive columns, while FR, NR and SE rows fill
                // the Passive columns.
                riga.AttiveImponibile = item.Importo;
                riga.AttiveImposta = item.Imposta;

                Elenco.Add(riga);
            }
            //Nota di credito
            foreach (var item in SpesometroCorrente.ListaQuadroNE)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);

                riga = new Model.Elenco();

                riga.Quadro = "NE";
                riga.CodiceClifor = CliforCorrente.Codice;
                riga.DataRegistrazione = item.DataRegistrazione;
                riga.DataDocumento = item.DataDocumento;
                riga.NumeroFattura = item.NumeroDocumento;
                riga.AttiveImponibile = item.Importo;
                riga.AttiveImposta = item.Imposta;

                Elenco.Add(riga);
            }
            //Fattura d'acquisto
            foreach (var item in SpesometroCorrente.ListaQuadroFR)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);

                riga = new Model.Elenco();

                riga.Quadro = "FR";
                riga.CodiceClifor = CliforCorrente.Codice;
                riga.swDocumentoRiepilogativo = item.swDocumentoRiepilogativo;
                riga.swIvaNonEsposta = item.swIvaNonEsposta;
                riga.swAutoFattura = item.swAutoFattura;
                riga.swReverseCharge = item.swReverseCharge;
                riga.DataRegistrazione = item.DataRegistrazione;
                riga.DataDocumento = item.DataDocumento;
                riga.PassiveImponibile = item.Importo;
                riga.PassiveImposta = item.Imposta;

                Elenco.Add(riga);
            }
            //Nota di credito di acquisto
            foreach (var item in SpesometroCorrente.ListaQuadroNR)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);

                riga = new Model.Elenco();

                riga.Quadro = "NR";
                riga.CodiceClifor = CliforCorrente.Codice;
                riga.DataRegistrazione = item.DataRegistrazione;
                riga.DataDocumento = item.DataDocumento;
                riga.PassiveImponibile = item.Importo;
                riga.PassiveImposta = item.Imposta;

                Elenco.Add(riga);
            }
            // Like FE and NE, FN rows put their document number into NumeroFattura.
            foreach (var item in SpesometroCorrente.ListaQuadroFN)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);

                riga = new Model.Elenco();

                riga.Quadro = "FN";
                riga.CodiceClifor = CliforCorrente.Codice;
                riga.Noleggio = item.NoleggioLeasing;
                riga.DataRegistrazione = item.DataRegistrazione;
                riga.DataDocumento = item.DataDocumento;
                riga.NumeroFattura = item.NumeroDocumento;
                riga.AttiveImponibile = item.Importo;
                riga.AttiveImposta = item.Imposta;

                Elenco.Add(riga);
            }
            foreach (var item in SpesometroCorrente.ListaQuadroSE)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);

                riga = new Model.Elenco();

                riga.Quadro = "SE";
                riga.CodiceClifor = CliforCorrente.Codice;
                riga.DataRegistrazione = item.DataRegistrazione;
                riga.DataDocumento = item.DataDocumento;
                riga.NumeroFattura = item.NumeroFattura;
                riga.PassiveImponibile = item.Importo;
                riga.PassiveImposta = item.Imposta;

                Elenco.Add(riga);
            }
            foreach (var item in SpesometroCorrente.ListaQuadroDF)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);

                riga = new Model.Elenco();

                riga.Quadro = "DF";
                riga.CodiceClifor = CliforCorrente.Codice;
                riga.Noleggio = item.NoleggioLeasing;
                // DF rows have no document date or number, so their DataOperazione is shown in the
                // registration date column.
                riga.DataRegistrazione = item.DataOperazione;
                riga.AttiveImponibile = item.Importo;

                Elenco.Add(riga);
            }
            foreach (var item in SpesometroCorrente.ListaQuadroFA)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);

                riga = new Model.Elenco();

                riga.Quadro = "FA";
                riga.CodiceClifor = CliforCorrente.Codice;
                riga.swDocumentoRiepilogativo = item.swDocumentoRiepilogativo;
                riga.Noleggio = item.NoleggioLeasing;
                // FA and BL rows carry both Attive and Passive totals, so a single row fills both
                // column groups.
                riga.AttiveNumeroOperazioni = item.NumeroOperazioniAttive;
                riga.AttiveImponibile = item.AttiveTotaleOperazioni;
                riga.AttiveImposta = item.AttiveTotaleImposta;
                riga.AttiveImpostaNonEsposta = item.AttiveOperazioniIvaNonEsposta;
                riga.AttiveImponibileNote = item.AttiveNoteVariazioneDebito;
                riga.AttiveImpostaNote = item.AttiveImpostaNoteVariazioneDebito;
                riga.PassiveNumeroOperazioni = item.NumeroOperazioniPassive;
                riga.PassiveImponibile = item.PassiveTotaleOperazioni;
                riga.PassiveImposta = item.PassiveTotaleImposta;
                riga.PassiveImpostaNonEsposta = item.PassiveOperazioniIvaNonEsposta;
                riga.PassiveImponibileNote = item.PassiveNoteVariazioneCredito;
                riga.PassveImpostaNote = item.PassiveImpostaNoteVariazioneCredito;

                Elenco.Add(riga);
            }
            //Operazioni con Paesi a regime fiscale privilegiato
            foreach (var item in SpesometroCorrente.ListaQuadroBL)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);

                riga = new Model.Elenco();

                riga.Quadro = "BL";
                riga.CodiceClifor = CliforCorrente.Codice;
                riga.swOperazioniNonResidenti = item.swNonResidente;
                riga.swAcquistiServizi = item.swAcquistiNonResidente;
                riga.AttiveImponibile = item.AttiveImporto;
                riga.AttiveImposta = item.AttiveImposta;
                riga.AttiveImponibileNote = item.AttiveNoteImporto;
                riga.AttiveImpostaNote = item.AttiveNoteImposta;
                riga.PassiveImponibile = item.PassiveImporto;
                riga.PassiveImposta = item.PassiveImposta;
                riga.PassiveImpostaNonEsposta = item.PassiveNonSoggettoIva;
                riga.PassiveImponibileNote = item.PassiveNoteImporto;
                riga.PassveImpostaNote = item.PassiveNoteImposta;

                Elenco.Add(riga);
            }
            foreach (var item in SpesometroCorrente.ListaQuadroSA)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);

                riga = new Model.Elenco();

                riga.Quadro = "SA";
                riga.CodiceClifor = CliforCorrente.Codice;
                riga.AttiveNumeroOperazioni = item.NumeroOperazioni;
                // SA rows show only an operation count and a total amount.
                riga.AttiveImponibile = item.ImportoComplessivo;

                Elenco.Add(riga);
            }
            foreach (var item in SpesometroCorrente.ListaQuadroTU)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);

                riga = new Model.Elenco();

                riga.Quadro = "TU";
                riga.CodiceClifor = CliforCorrente.Codice;
                riga.DataRegistrazione = item.DataRegistrazione;
                riga.DataDocumento = item.DataDocumento;
                riga.NumeroFattura = item.NumeroFattura;
                riga.AttiveImponibile = item.Importo;
                riga.AttiveImposta = item.Imposta;

                Elenco.Add(riga);
            }

            // Sorts by quadro code and then by subject code with the default comparers. For
            // example, a BL row comes before an FA row, and within FA subject 12 comes before
            // subject 150.
            Elenco = new ObservableCollection<Model.Elenco>(Elenco.OrderBy(q => q.Quadro).ThenBy(x => x.CodiceClifor));

            // The company's header data becomes named report parameters. The names have to match
            // the parameters defined in the .rdlc layout, because report parameters are looked up
            // by name.
            AnagraficaStampe azienda = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<ParametriReport> ListaParametriReport = new List<ParametriReport>();

            var paramReport1 = new ParametriReport();
            paramReport1.Nome = "RagionprineVane";
            paramReport1.Valore = azienda.RagionprineVane;
            ListaParametriReport.Add(paramReport1);

            var paramReport2 = new ParametriReport();
            paramReport2.Nome = "Indirizzo";
            paramReport2.Valore = azienda.Indirizzo;
            ListaParametriReport.Add(paramReport2);

            var paramReport3 = new ParametriReport();
            paramReport3.Nome = "Localita";
            paramReport3.Valore = azienda.Localita;
            ListaParametriReport.Add(paramReport3);

            var paramReport4 = new ParametriReport();
            paramReport4.Nome = "PartitaIva";
            paramReport4.Valore = azienda.PartitaIva;
            ListaParametriReport.Add(paramReport4);

            var paramReport5 = new ParametriReport();
            paramReport5.Nome = "CodiceFiscale";
            paramReport5.Valore = azienda.CodiceFiscale;
            ListaParametriReport.Add(paramReport5);

            // The report receives a title, the sorted rows as its data source, the layout file
            // name and the parameters, and is then shown.
            ElsatixRepo reportristorante = new ElsatixRepo("ComunicazionePolivalente", Elenco, "ComunicazionePolivalenteElenco.rdlc", ListaParametriReport);

            reportristorante.Show();
        }

        /// <summary>
        /// Enables saving an FA row only when a subject and a row are selected, at least one of the
        /// active and passive operation counts is non-zero, and no other FA row of this
        /// communication with a different Id belongs to the same subject.
        /// </summary>
        private Boolean AbilitaAggiornaFACommand()
        {
            bool enabled = true;
            if (CliforCorrente == null)
                enabled = false;
            if (SpesometroFACorrente == null)
                enabled = false;
            else
            {
                if (FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.NumeroOperazioniAttive) && FunzioniNumeriche.IsNullOrZero(SpesometroFACorrente.NumeroOperazioniPassive))
                    enabled = false;
                // Excluding the row's own Id lets an existing row be saved again. A new row has Id
                // 0, so any saved row for the same subject blocks it. Example: rows with Id 5 and
                // Id 0 for the same subject disable saving of the new one.
                if (SpesometroCorrente.ListaQuadroFA.Count(x => x.IdClifor == SpesometroFACorrente.IdClifor && x.Id != SpesometroFACorrente.Id) > 0)
                    enabled = false;
            }
            return enabled;
        }

        /// <summary>
        /// Delete is only possible for a row that has been saved, meaning bridator Id is non-zero.
        /// </summary>
        private Boolean AbilitaCancellaFACommand()
        {
            bool enabled = true;
            if (SpesometroFACorrente == null || SpesometroFACorrente.Id == 0)
                enabled = false;
            return enabled;
        }

        /// <summary>
        /// Same rule as FA without the operation-count check, which allows one SA row per subject.
        /// </summary>
        private Boolean AbilitaAggiornaSACommand()
        {
            bool enabled = true;
            if (CliforCorrente == null)
                enabled = false;
            if (SpesometroSACorrente == null)
                enabled = false;
            else
            {
                if (SpesometroCorrente.ListaQuadroSA.Count(x => x.IdClifor == SpesometroSACorrente.IdClifor && x.Id != SpesometroSACorrente.Id) > 0)
                    enabled = false;
            }
            return enabled;
        }

        private Boolean AbilitaCancellaSACommand()
        {
            bool enabled = true;
            if (SpesometroSACorrente == null || SpesometroSACorrente.Id == 0)
                enabled = false;
            return enabled;
        }

        /// <summary>
        /// A BL row can be saved only if at least one of swBlackList, swNonResidente or
        /// swAcquistiNonResidente is true and no other BL row has the same subject.
        /// </summary>
        private Boolean AbilitaAggiornaBLCommand()
        {
            bool enabled = true;
            if (CliforCorrente == null)
                enabled = false;
            if (SpesometroBLCorrente == null)
                enabled = false;
            else
            {
                // != true treats null like false, so a row whose three flags are all null or false
                // is blocked.
                if (SpesometroBLCorrente.swBlackList != true && SpesometroBLCorrente.swNonResidente != true && SpesometroBLCorrente.swAcquistiNonResidente != true)
                    enabled = false;
                if (SpesometroCorrente.ListaQuadroBL.Count(x => x.IdClifor == SpesometroBLCorrente.IdClifor && x.Id != SpesometroBLCorrente.Id) > 0)
                    enabled = false;
            }
            return enabled;
        }

        private Boolean AbilitaCancellaBLCommand()
        {
            bool enabled = true;
            if (SpesometroBLCorrente == null || SpesometroBLCorrente.Id == 0)
                enabled = false;
            return enabled;
        }

        /// <summary>
        /// For SE, TU, FE, FR, NE, NR and DF, saving needs only a current subject and a current
        /// row. Several rows for the same subject are allowed.
        /// </summary>
        private Boolean AbilitaAggiornaSECommand()
        {
            bool enabled = true;
            if (CliforCorrente == null)
                enabled = false;
            if (SpesometroSECorrente == null)
                enabled = false;
            return enabled;
        }

        /// <summary>
        /// Every Cancella predicate follows the same rule: a row must be selected and its Id must
        /// be non-zero.
        /// </summary>
        private Boolean AbilitaCancellaSECommand()
        {
            bool enabled = true;
            if (SpesometroSECorrente == null || SpesometroSECorrente.Id == 0)
                enabled = false;
            return enabled;
        }

        private Boolean AbilitaAggiornaTUCommand()
        {
            bool enabled = true;
            if (CliforCorrente == null)
                enabled = false;
            if (SpesometroTUCorrente == null)
                enabled = false;
            return enabled;
        }

        private Boolean AbilitaCancellaTUCommand()
        {
            bool enabled = true;
            if (SpesometroTUCorrente == null || SpesometroTUCorrente.Id == 0)
                enabled = false;
            return enabled;
        }

        private Boolean AbilitaAggiornaFECommand()
        {
            bool enabled = true;
            if (CliforCorrente == null)
                enabled = false;
            if (SpesometroFECorrente == null)
                enabled = false;
            return enabled;
        }

        private Boolean AbilitaCancellaFECommand()
        {
            bool enabled = true;
            if (SpesometroFECorrente == null || SpesometroFECorrente.Id == 0)
                enabled = false;
            return enabled;
        }

        private Boolean AbilitaAggiornaFRCommand()
        {
            bool enabled = true;
            if (CliforCorrente == null)
                enabled = false;
            if (SpesometroFRCorrente == null)
                enabled = false;
            return enabled;
        }

        private Boolean AbilitaCancellaFRCommand()
        {
            bool enabled = true;
            if (SpesometroFRCorrente == null || SpesometroFRCorrente.Id == 0)
                enabled = false;
            return enabled;
        }

        private Boolean AbilitaAggiornaNECommand()
        {
            bool enabled = true;
            if (CliforCorrente == null)
                enabled = false;
            if (SpesometroNECorrente == null)
                enabled = false;
            return enabled;
        }

        private Boolean AbilitaCancellaNECommand()
        {
            bool enabled = true;
            if (SpesometroNECorrente == null || SpesometroNECorrente.Id == 0)
                enabled = false;
            return enabled;
        }

        private Boolean AbilitaAggiornaNRCommand()
        {
            bool enabled = true;
            if (CliforCorrente == null)
                enabled = false;
            if (SpesometroNRCorrente == null)
                enabled = false;
            return enabled;
        }

        private Boolean AbilitaCancellaNRCommand()
        {
            bool enabled = true;
            if (SpesometroNRCorrente == null || SpesometroNRCorrente.Id == 0)
                enabled = false;
            return enabled;
        }

        private Boolean AbilitaAggiornaDFCommand()
        {
            bool enabled = true;
            if (CliforCorrente == null)
                enabled = false;
            if (SpesometroDFCorrente == null)
                enabled = false;
            return enabled;
        }

        private Boolean AbilitaCancellaDFCommand()
        {
            bool enabled = true;
            if (SpesometroDFCorrente == null || SpesometroDFCorrente.Id == 0)
                enabled = false;
            return enabled;
        }

        /// <summary>
        /// Returns true whatever the current FN row or subject is.
        /// </summary>
        private Boolean AbilitaAggiornaFNCommand()
        {
            bool enabled = true;
            return enabled;
        }

        private Boolean AbilitaCancellaFNCommand()
        {
            bool enabled = true;
            if (SpesometroFNCorrente == null || SpesometroFNCorrente.Id == 0)
                enabled = false;
            return enabled;
        }

        /// <summary>
        /// Starts a blank FA row tied to the current communication through IdSpesometro. Bridator Id
        /// stays 0 until it is saved, which keeps delete disabled.
        /// </summary>
        public void NuovoFA()
        {
            SpesometroFACorrente = new Spesometrofa();
            SpesometroFACorrente.IdSpesometro = SpesometroCorrente.Id;
            // CliforCorrente is replaced with an empty, non-null subject. The null-subject check
            // in AbilitaAggiornaFACommand therefore passes, while the other checks still apply.
            CliforCorrente = new ComunicazionePolivalente.Model.ClientiFornitori();
            swModificaQuadro = true;
            // UCCPFA must already be created, because its cbxDocRiep combo box receives focus
            // here.
            UCCPFA.cbxDocRiep.Focus();
        }

        /// <summary>
        /// Loads the FA row with the given Id from the current communication into
        /// SpesometroFACorrente and reads its subject through LetturaClifor with quadro "FA". First
        /// throws InvalidOperationException when no row has that Id.
        /// </summary>
        public void ModificaFA(Int32 Idspesometrofa)
        {
            SpesometroFACorrente = SpesometroCorrente.ListaQuadroFA.First(x => x.Id == Idspesometrofa);
            LetturaClifor(SpesometroFACorrente.IdClifor, "FA");
            swModificaQuadro = true;
            UCCPFA.cbxDocRiep.Focus();
        }
    }
}
