/*
 * Builds the printable forms for the current employee and work relationship, and handles ANF
 * records, notes, photos, bonus instalments and a few batch operations. For printing, a dialog is
 * shown first. If it is confirmed, each enabled switch fills its own dictionary of template fields
 * and sends it with a template name to LibreriaFormulario. Most other methods hand the current
 * records to `provider` and then reload the matching list property so the bound views show saved
 * data. Several of them need a current selection (RapportoCorrente, RapportoNotaCorrente,
 * RapportolavoroanfCorrente) to be set before they are called.
 */
using Libreria;
using RapportiLavoro.Model;
using GestioneAnagrafica.Model;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Input;
using Microsoft.VisualBasic;
using System.Windows;
using RapportiLavoro.DataAccess;
using GestioneAnagrafica.DataAccess;
using Libreria.GestioneTabelle;
using static GestioneAnagrafica.DataAccess.TipoDettaglioQueryScheda;
using System.Windows.Controls;
using System.IO;
using Main;
using Main.Stampe.VM;

namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM : ZENRELORModel
    {
        /// <summary>
        /// Prints the extra hiring forms chosen in WPFStampaDatiAggiuntivi. It needs
        /// DipendenteCorrente, RapportoCorrente and DatiSEA to be set, because every enabled form
        /// reads them without checking for null.
        /// </summary>
        internal void StampaDatiAggiuntivi()
        {
            // The date is set before the dialog opens, and the dialog receives this view model.
            // Every form prints DataOdierna as it stands after the dialog closes.
            DataOdierna = DateTime.Today ;
            WPFStampaDatiAggiuntivi w = new WPFStampaDatiAggiuntivi(this);
            w.ShowDialog();
            // A cancelled or closed dialog (null or false) prints nothing and does not reload the
            // activities.
            if (w.DialogResult == null || w.DialogResult == false) return;            
            // Activities are reloaded only after confirmation. The last one supplies the
            // department and duties used by forms 3, 4 and 5.
            Attivita = provider.GetAttivita(RapportoCorrente);            
            // LastOrDefault gives null when the relationship has no activities. The forms that use
            // it then leave department and duties empty.
            Rapportilavorovarianti rapportilavorovarianti=Attivita.LastOrDefault();
            Dictionary<string, object> dicattr;
            // Each switch prints bridator own form independently, with a fresh dictionary. Several
            // forms can come out of one confirmation, in the order 1 to 8.
            if (swStampaDatiAggiuntivi1)
            {                
                dicattr = new Dictionary<string, object>();
                // Uses the RagionprineVane property as the display name. Forms 1 to 4 and 6 to 8
                // all read it the same way.
                dicattr.Add("NomeDipendente",DipendenteCorrente.DatiAnagrafici.RagionprineVane);
                int index=0;
                // Vehicle slots are numbered from 1 in list order. A Tipo of "M" prints as
                // Motoveicolo, and any other value prints as Autoveicolo.
                foreach (var veicolo in ListaVeicoli)
                {
                    index++;
                    string tipoveicolo = "Autoveicolo";
                    if (veicolo.Tipo == "M") tipoveicolo = "Motoveicolo";
                    dicattr.Add("TipoVeicolo"+index.ToString(), tipoveicolo);
                    dicattr.Add("ModelloVeicolo" + index.ToString(), veicolo.Modello );
                    dicattr.Add("TargaVeicolo" + index.ToString(), veicolo.Targa );

                }
                // Pads the form up to four vehicle slots with blanks. For example, two vehicles
                // fill slots 1 and 2, and slots 3 and 4 get empty strings. With more than four
                // vehicles this loop does not run and the extra slots keep their higher numbers.
                while (index < 4)
                {
                    index++;
                    dicattr.Add("TipoVeicolo" + index.ToString(), string.Empty);
                    dicattr.Add("ModelloVeicolo" + index.ToString(), string.Empty);
                    dicattr.Add("TargaVeicolo" + index.ToString(),string.Empty);
                }
                dicattr.Add("DataOdierna", DataOdierna.ToShortDateString());
                LibreriaFormulario.LibreriaFormulario.Formulario().StampaDocumento(dicattr, "Dichiarazione_manleva_1_7");
            }
            if (swStampaDatiAggiuntivi2)
            {
                dicattr = new Dictionary<string, object>(); 
                dicattr.Add("NomeDipendente", DipendenteCorrente.DatiAnagrafici.RagionprineVane);
                string numerobadge = string.Empty;
                // The badge number is the attendance identifier converted to text. It is empty
                // when that identifier has no value.
                if (RapportoCorrente.IdentificativoPresenze.HasValue) numerobadge = RapportoCorrente.IdentificativoPresenze.ToString(); 
                dicattr.Add("NumeroBadge", numerobadge);
                dicattr.Add("DataOdierna", DataOdierna.ToShortDateString());
                LibreriaFormulario.LibreriaFormulario.Formulario().StampaDocumento(dicattr, "Dipendenti_Modulo_consegna_badge_1_3_1");
            }
            if (swStampaDatiAggiuntivi3)
            {
                dicattr = new Dictionary<string, object>();
                dicattr.Add("NomeDipendente", DipendenteCorrente.DatiAnagrafici.RagionprineVane);
                string numerobadge = string.Empty;
                if (RapportoCorrente.IdentificativoPresenze.HasValue) numerobadge = RapportoCorrente.IdentificativoPresenze.ToString(); 
                dicattr.Add("NumeroBadge", numerobadge);
                string tipocontratto = "ANNUALE";
                // Any non-empty TipoStagionali makes the contract STAGIONALE, whatever its
                // content. Null or empty gives ANNUALE.
                if (!string.IsNullOrEmpty(RapportoCorrente.TipoStagionali)) tipocontratto = "STAGIONALE";
                dicattr.Add("TipoContratto", tipocontratto);
                string repartostr = string.Empty;
                // The department is the description of the cost centre on the last activity. It
                // stays empty if there is no activity or no cost centre.
                if (rapportilavorovarianti != null && rapportilavorovarianti.CentroCosto != null ) repartostr = rapportilavorovarianti.CentroCosto.Descrizione;
                dicattr.Add("Reparto", repartostr );
                // ConvertiValoreNullo turns missing DatiSEA values into empty strings, so the
                // template never receives null for these fields.
                dicattr.Add("NumeroArmadietto", ConvertiValoreNullo( DatiSEA.CodiceArmadietto));
                dicattr.Add("Divisa", ConvertiValoreNullo(DatiSEA.Divisa));
                dicattr.Add("EspritCard", ConvertiValoreNullo(DatiSEA.EspritCard));

                dicattr.Add("DataOdierna", DataOdierna.ToShortDateString());

                LibreriaFormulario.LibreriaFormulario.Formulario().StampaDocumento(dicattr, "Dipendenti_Modulo_restituzione_materiale_assunzione_3_1");
            }
            if (swStampaDatiAggiuntivi4)
            {
                dicattr = new Dictionary<string, object>();
                dicattr.Add("NomeDipendente", DipendenteCorrente.DatiAnagrafici.RagionprineVane);
                string tipocontratto = "ANNUALE";
                if (!string.IsNullOrEmpty(RapportoCorrente.TipoStagionali)) tipocontratto = "STAGIONALE";
                dicattr.Add("TipoContratto", tipocontratto);
                string repartostr = string.Empty;                
                if (rapportilavorovarianti != null && rapportilavorovarianti.CentroCosto != null) repartostr = rapportilavorovarianti.CentroCosto.Descrizione;
                dicattr.Add("Reparto", repartostr);
                dicattr.Add("SchedaConsumi", ConvertiValoreNullo(DatiSEA.SchedaConsumi));
                dicattr.Add("DataOdierna", DataOdierna.ToShortDateString());
                LibreriaFormulario.LibreriaFormulario.Formulario().StampaDocumento(dicattr, "Dipendenti_Modulo_restituzione_scheda_micros_1_1_1");
            }
            if (swStampaDatiAggiuntivi5)
            {
                dicattr = new Dictionary<string, object>();
                dicattr.Add("ProgressivoAssunzione", RapportoCorrente.ProgressivoAssunzione);
                dicattr.Add("CognomeDipendente", DipendenteCorrente.DatiAnagrafici.Cognome);
                dicattr.Add("NomeDipendente", DipendenteCorrente.DatiAnagrafici.Nome);
                string comune = string.Empty;
                string provincia = string.Empty;
                // Looks up the birth place by its cadastral code in the shared list of
                // municipalities. When nothing matches, the field prints empty.
                Comuni com = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == DipendenteCorrente.DatiAnagrafici.LuogoNascita);
                if (com != null) 
                {
                    comune = com.Descrizione;
                    // Codes that do not start with "Z" get the CodiceAuto in brackets after the
                    // name. For example, a name "Alfa" with CodiceAuto "AB" prints as "Alfa (AB)".
                    // Codes starting with "Z" print the name alone.
                    if(!com.CodiceCatastale.StartsWith("Z"))  comune = comune +" (" + com.CodiceAuto +")" ;
                }                
                dicattr.Add("LuogoNascitaDipendente",ConvertiValoreNullo( comune));
                // DataNascita must have a value here, because .Value is read without a check.
                dicattr.Add("DataNascitaDipendente", DipendenteCorrente.DatiAnagrafici.DataNascita.Value.ToShortDateString());
                dicattr.Add("IndirizzoDipendente", ConvertiValoreNullo(DipendenteCorrente.DatiAnagrafici.IndirizzoLegaleCompleto));
                comune = string.Empty;
                provincia = string.Empty;
                 // The legal residence uses the same lookup, but the province goes into its own
                 // field. For a code starting with "Z" the province stays empty.
                 com = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == DipendenteCorrente.DatiAnagrafici.ComuneLegale);
                if (com!= null )
                {
                    comune = com.Descrizione;
                    if (!com.CodiceCatastale.StartsWith("Z")) provincia = com.CodiceAuto;
                }
                dicattr.Add("ComuneDipendente", comune);
                dicattr.Add("ProvinciaDipendente", provincia );
                dicattr.Add("CAPDipendente", ConvertiValoreNullo(DipendenteCorrente.DatiAnagrafici.CapLegale));
                dicattr.Add("TelefonoDipendente", ConvertiValoreNullo(DipendenteCorrente.DatiAnagrafici.NumeroTelefono1));
                dicattr.Add("CellulareDipendente", ConvertiValoreNullo(DipendenteCorrente.DatiAnagrafici.NumeroCellulare));
                dicattr.Add("CodiceFiscaleDipendente", ConvertiValoreNullo(DipendenteCorrente.DatiAnagrafici.CodiceFiscale));
                // First requires a marital status entry whose code matches the employee's
                // StatoCivile. Unlike the study title below, there is no empty fallback.
                dicattr.Add("StatoCivileDipendente", ListaStatoCivile.First(x => x.Codice == DipendenteCorrente.DatiAnagrafici.StatoCivile).Descrizione);
                dicattr.Add("Mansioni", ConvertiValoreNullo(rapportilavorovarianti != null ? rapportilavorovarianti.Mansioni : null));
                var titolostudio = ListaTitoliDiStudio.FirstOrDefault(x => x.Codice == DipendenteCorrente.DatiAnagrafici.TitoloStudio);
                dicattr.Add("TitoloStudio", titolostudio != null ? titolostudio.Descrizione : string.Empty);
                string tipocontratto = "ANNUALE";
                if (!string.IsNullOrEmpty(RapportoCorrente.TipoStagionali)) tipocontratto = "STAGIONALE";
                dicattr.Add("TipoContratto", tipocontratto);
                string repartostr = string.Empty;
                if (rapportilavorovarianti != null && rapportilavorovarianti.CentroCosto != null) repartostr = rapportilavorovarianti.CentroCosto.Descrizione;
                dicattr.Add("Reparto", repartostr);
                dicattr.Add("SchedaConsumi", ConvertiValoreNullo(DatiSEA.SchedaConsumi));
                dicattr.Add("DataOdierna", DataOdierna.ToShortDateString());
                int index = 0;
                // Each language takes a numbered slot. One of the three level columns is marked
                // "X" according to Livello.
                foreach (var lingua in ListaLingue)
                {
                    index++;
                    dicattr.Add("Lingua" + index.ToString(), lingua.Lingua);
                    string suff = string.Empty;
                    string buono = string.Empty;
                    string ottimo = string.Empty;
                    // Only the levels "S", "B" and "O" are recognised. Any other value leaves all
                    // three columns empty for that language.
                    if(lingua.Livello == "S") suff = "X";
                    else if(lingua.Livello == "B") buono= "X";
                    else if (lingua.Livello == "O") ottimo = "X";
                    dicattr.Add("Sufficiente" + index.ToString(), suff);
                    dicattr.Add("Buono" + index.ToString(), buono);
                    dicattr.Add("Ottimo" + index.ToString(), ottimo);
                }
                // Pads the language grid up to five slots, in the same way as the vehicle slots.
                while (index < 5)
                {
                    index++;
                    dicattr.Add("Lingua" + index.ToString(), string.Empty);
                    dicattr.Add("Sufficiente" + index.ToString(), string.Empty);
                    dicattr.Add("Buono" + index.ToString(), string.Empty);
                    dicattr.Add("Ottimo" + index.ToString(), string.Empty);
                }
                // Only the first account returned for the employee's registry Id is printed. Form
                // 8 repeats the same lookup.
                var conticorrenti = provider.GetContiCorrenti(DipendenteCorrente.DatiAnagrafici.Id);
                var concorDipendente = conticorrenti.FirstOrDefault();
                string nomebanca = string.Empty;
                string nomefiliale = string.Empty;
                string cin = string.Empty;
                string iban = string.Empty;
                if (concorDipendente != null)
                {
                    iban = concorDipendente.Iban;
                    // The CIN field is the fifth character of the IBAN, so a stored IBAN needs at
                    // least five characters.
                    cin = iban.Substring(4, 1);
                    // The bank and branch names come from the IBAN. Without a matching branch they
                    // stay empty, while the IBAN and CIN still print.
                    Filiali filiale = RicercaBancheProvider.GetFiliale(concorDipendente.Iban);
                    if (filiale != null)
                    {
                        nomebanca = filiale.Banca.Descrizione;
                        nomefiliale = filiale.Filiale;
                    }
                }                   
                dicattr.Add("NomeBanca", nomebanca);
                dicattr.Add("NomeFiliale", nomefiliale);
                dicattr.Add("CodiceCIN", cin);
                dicattr.Add("CodiceIBAN", iban );
                index = 0;
                // The vehicle slots are filled again for this form, starting from index 0 and
                // padded to four as in form 1.
                foreach (var veicolo in ListaVeicoli)
                {
                    index++;
                    string tipoveicolo = "Autoveicolo";
                    if (veicolo.Tipo == "M") tipoveicolo = "Motoveicolo";
                    dicattr.Add("TipoVeicolo" + index.ToString(), tipoveicolo);
                    dicattr.Add("ModelloVeicolo" + index.ToString(), veicolo.Modello);
                    dicattr.Add("TargaVeicolo" + index.ToString(), veicolo.Targa);

                }
                while (index < 4)
                {
                    index++;
                    dicattr.Add("TipoVeicolo" + index.ToString(), string.Empty);
                    dicattr.Add("ModelloVeicolo" + index.ToString(), string.Empty);
                    dicattr.Add("TargaVeicolo" + index.ToString(), string.Empty);
                }
                LibreriaFormulario.LibreriaFormulario.Formulario().StampaDocumento(dicattr, "Dipendenti_verifica_dati_anagrafici_3_3_1_17_11");
            }
            if (swStampaDatiAggiuntivi6)
            {
                dicattr = new Dictionary<string, object>();
                dicattr.Add("NomeDipendente", DipendenteCorrente.DatiAnagrafici.RagionprineVane);
                dicattr.Add("DataOdierna", DataOdierna.ToShortDateString());
                // The badge name-holder form only needs the name and date. Form 7 adds the locker
                // code from DatiSEA.
                LibreriaFormulario.LibreriaFormulario.Formulario().StampaDocumento(dicattr, "modulo consegna badgeportanome 25_1_1_1");
            }
            if (swStampaDatiAggiuntivi7) 
            {
                dicattr = new Dictionary<string, object>();
                dicattr.Add("NomeDipendente", DipendenteCorrente.DatiAnagrafici.RagionprineVane);
                dicattr.Add("NumeroArmadietto", ConvertiValoreNullo(DatiSEA.CodiceArmadietto));
                dicattr.Add("DataOdierna", DataOdierna.ToShortDateString());
                LibreriaFormulario.LibreriaFormulario.Formulario().StampaDocumento(dicattr, "modulo consegna chiave armadietto 26_2_1");
            }
            if (swStampaDatiAggiuntivi8)
            {
                dicattr = new Dictionary<string, object>();
                dicattr.Add("NomeDipendente", DipendenteCorrente.DatiAnagrafici.RagionprineVane);
                // The bank data is read exactly as in form 5. If the employee has no account, all
                // four bank fields print empty.
                var conticorrenti = provider.GetContiCorrenti(DipendenteCorrente.DatiAnagrafici.Id);
                var concorDipendente = conticorrenti.FirstOrDefault();
                string nomebanca = string.Empty;
                string nomefiliale = string.Empty;
                string cin = string.Empty;
                string iban = string.Empty;
                if (concorDipendente != null)
                {
                    iban = concorDipendente.Iban;
                    cin = iban.Substring(4, 1);
                    Filiali filiale = RicercaBancheProvider.GetFiliale(concorDipendente.Iban);
                    if (filiale != null)
                    {
                        nomebanca = filiale.Banca.Descrizione;
                        nomefiliale = filiale.Filiale;
                    }
                }
                dicattr.Add("NomeBanca", nomebanca);
                dicattr.Add("NomeFiliale", nomefiliale);
                dicattr.Add("CodiceCIN", cin);
                dicattr.Add("CodiceIBAN", iban);
                dicattr.Add("DataOdierna", DataOdierna.ToShortDateString());
                LibreriaFormulario.LibreriaFormulario.Formulario().StampaDocumento(dicattr, "modulo coordinate bancarie 21_1_1");
            }
        }

        /// <summary>
        /// Reloads the ANF list for the current employee and relationship. The update and delete
        /// methods call it so the list shows what is stored.
        /// </summary>
        internal void GetRapportiAnf()
        {
            Rapportilavoroanf = provider.GetDatiAnf(DipendenteCorrente.DatiAnagrafici.Id, RapportoCorrente);
        }

        /// <summary>
        /// Saves the selected ANF record and then reloads the whole list, so the view reflects the
        /// stored data and not the edited object.
        /// </summary>
        internal void AggiornaDatiAnf()
        {
            provider.AggiornaDatiAnf(RapportolavoroanfCorrente);
            GetRapportiAnf();
        }
        internal void CancellaDatiAnf()
        {
            provider.CancellaDatiAnf(RapportolavoroanfCorrente.Id);
            // This requires a selected current record, because bridator Id is read before deletion.
            GetRapportiAnf();
        }

        /// <summary>
        /// Maps null to an empty string and returns any other string unchanged. An empty string
        /// passes through as it is.
        /// </summary>
        internal string ConvertiValoreNullo(string valoreoriginale)
        {
            if (valoreoriginale == null) return string.Empty;
            return valoreoriginale;
        }

        /// <summary>
        /// Asks for a month and year, then lists the ANF arrears found for the current company or,
        /// if ControllaTutteAnf is set, for all companies (null Id).
        /// </summary>
        private void ControlloArretratiAnf()
        {
            WPFControlloAnf w = new WPFControlloAnf(this);
            var result = w.ShowDialog();
            // A dialog that was not confirmed ends the check without querying.
            if (!result) return;
            var lista = provider.ConrolloArretratiAnf(MeseControlloAnf, AnnoControlloAnf, ControllaTutteAnf ? null : IdAziendaCorrente);
            // An empty result writes no file and shows nothing.
            if (lista.Count != 0)
            {
                // GetTempFileName creates an empty file and returns bridator name. Appending ".txt"
                // yields a second path, so the viewer opens the file by bridator extension.
                string tempFilePath = System.IO.Path.GetTempFileName() + ".txt";
                System.IO.StreamWriter tempFile = new System.IO.StreamWriter(tempFilePath);
                // Column widths are 50 for company and 35 for employee. The same widths are used
                // for each row so the columns line up.
                tempFile.WriteLine("Azienda".PadRight(50) + "Dipendente".PadRight(35) + " " + "Dal".PadRight(6) + " " + "Al".PadRight(6));
                // Rows are sorted by company, then employee, then starting month.
                foreach (var item in lista.OrderBy(x => x.Azienda).ThenBy(x => x.Dipendente).ThenBy(x => x.Meseinizio))
                {
                    string dato = item.Azienda.PadRight(50) + item.Dipendente.PadRight(35) + " " + item.Meseinizio + " " + item.Mesefine;
                    // Rows whose amount changed get a marker appended at the end.
                    if (item.swVariato == true) dato = dato + " IMPORTO VARIATO";
                    tempFile.WriteLine(dato);
                }
                // The writer is flushed and closed before the file is opened, so the viewer reads
                // the complete text.
                tempFile.Flush();
                tempFile.Close();
                Libreria.Varie.ProcessStart(tempFilePath);
            }
        }
        /// <summary>
        /// Returns the INPS entity Id for the current relationship, or null as passed back by the
        /// provider.
        /// </summary>
        internal int? GetEnteInps()
        {
            return provider.GetidEnteInps(RapportoCorrente.Id);
        }
        /// <summary>
        /// Starts a new note bound to the current relationship and turns on edit mode. CanNuovaNota
        /// blocks a second new note until this one is saved or deleted.
        /// </summary>
        private void NuovaNota()
        {
            RapportoNotaCorrente = new Rapportilavoronote();
            RapportoNotaCorrente.IdRapportoLavoro = RapportoCorrente.Id;
            swModificaNota = true;
        }
        /// <summary>
        /// After saving, edit mode ends, the selection is cleared and the note list is reloaded,
        /// which makes CanNuovaNota true again.
        /// </summary>
        private void AggiornaNota()
        {
            provider.AggiornaRapportolavoronota(RapportoNotaCorrente);
            swModificaNota = false;
            RapportoNotaCorrente = null;
            ListaNoteRapporto = provider.GetRapportilavoronote(RapportoCorrente.Id);            
        }
        /// <summary>
        /// Needs a selected note, since its Id is read before deletion. It then clears the state
        /// exactly as a save does.
        /// </summary>
        private void CancellaNota()
        {
            provider.CancellaRapportolavoronota(RapportoNotaCorrente.Id);
            swModificaNota = false;
            RapportoNotaCorrente = null;
            ListaNoteRapporto = provider.GetRapportilavoronote(RapportoCorrente.Id);
        }
        /// <summary>
        /// Enables the new-note command only while no note is selected or being edited.
        /// </summary>
        private bool CanNuovaNota()
        {
            return RapportoNotaCorrente == null;
        }

        /// <summary>
        /// Asks for confirmation, computes the amounts to return, shows them in a report, and then
        /// archives the same list.
        /// </summary>
        private void RestituzioneDecontribuzioneSUD()
        {
            // The default button is No. Any answer other than No goes ahead.
            if (MessageBox.Show("Confermi il calcolo delle quote di decontribuzione sulla tredicesima 2020 da restituire?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) != MessageBoxResult.No)
            {
                var lista = provider.CalcoloRestituzioneDecontribuzioneSUD();
                var report = new ElsatixRepo("RapportiLavoro", lista, "RestituzioneDecontribuzioneSUD.rdlc");
                report.ShowDialog();
                // Archiving runs after the report window is closed, using the list that was
                // displayed.
                provider.ArchiviaRestituzioneDecontribuzioneSUD(lista);
            }
        }

        /// <summary>
        /// The photo methods pass the registry Id straight to the provider. A photo is stored and
        /// read as a base64 string.
        /// </summary>
        internal bool CheckFotoDipendenti()
        {
            return provider.CheckFotoDipendenti();
        }

        internal void RegistraFotoDipendente(int idanagrafica, string base64ImageRepresentation)
        {
            provider.RegistraFotoDipendente(idanagrafica, base64ImageRepresentation );
        }

        internal string LeggiFotoDipendente(int idanagrafica)
        {
            return provider.LeggiFotoDipendente(idanagrafica );
        }
        internal void CancellaFotoDipendente(int idanagrafica)
        {
            provider.CancellaFotoDipendente(idanagrafica);
        }

        /// <summary>
        /// Adds a single 200 instalment to the current relationship and saves it through
        /// AggiornaRateo.
        /// </summary>
        internal void CreaRateoBonus200()
        {
            int importorata = 200;
            int? vocebonus = provider.CercaVoceBonus();
            if (vocebonus != null)
            {
                // If the bonus pay item is found and an instalment with that item already exists,
                // nothing is created. This keeps a second click from adding a duplicate.
                if (Ratei.FirstOrDefault(x => x.VoceCedolino == vocebonus) != null) return;
            }
            RateoCorrente = new Rapportilavororatei();
            RateoCorrente.IdRapportoLavoro = RapportoCorrente.Id;
            RateoCorrente.Pratica = "BONUS";
            RateoCorrente.Descrizione = "BONUS 200 EURO";
            RateoCorrente.Tipo = "C";
            RateoCorrente.MeseInizio = 7;
            RateoCorrente.AnnoInizio = 2022;
            RateoCorrente.MesiApplicazione = "N";
            RateoCorrente.Situazione = "A";
            RateoCorrente.ImportoComplessivo = 200;
            RateoCorrente.NumeroRate = 1;
            RateoCorrente.ImportoRata = importorata;
            RateoCorrente.VoceCedolino = vocebonus;
            // When no pay item is found, the user is told to set one, but the instalment is still
            // built and saved with an empty item.
            if(!RateoCorrente.VoceCedolino.HasValue) MessageBox.Show("Impostare la voce da utilizzare!");
            // AggiornaRateo saves the instalment now held in RateoCorrente.
            AggiornaRateo();
        }
        /// <summary>
        /// Same procedure as the 200 bonus, with a different amount, description and starting
        /// month. Its duplicate check looks at the same bonus pay item.
        /// </summary>
        internal void CreaRateoBonus150()
        {
            int importorata=150;
            int? vocebonus = provider.CercaVoceBonus();
            if (vocebonus != null)
            {
                if (Ratei.FirstOrDefault(x => x.VoceCedolino == vocebonus) != null) return;
            }
            RateoCorrente = new Rapportilavororatei();
            RateoCorrente.IdRapportoLavoro = RapportoCorrente.Id;
            RateoCorrente.Pratica = "BONUS";
            RateoCorrente.Descrizione = "BONUS 150 EURO";
            RateoCorrente.Tipo = "C";
            RateoCorrente.MeseInizio = 11;
            RateoCorrente.AnnoInizio = 2022;
            RateoCorrente.MesiApplicazione = "N";
            RateoCorrente.Situazione = "A";
            RateoCorrente.ImportoComplessivo = 150;
            RateoCorrente.NumeroRate = 1;
            RateoCorrente.ImportoRata = importorata;
            RateoCorrente.VoceCedolino = vocebonus;
            if (!RateoCorrente.VoceCedolino.HasValue) MessageBox.Show("Impostare la voce da utilizzare!");
            AggiornaRateo();
        }

        /// <summary>
        /// Passes the employee's registry Id and the current relationship to the provider for the
        /// day calculation. Nothing is reloaded here.
        /// </summary>
        internal void CalcoloGiorniTD()
        {
            provider.CalcoloGiorniTD(DipendenteCorrente.DatiAnagrafici.Id, RapportoCorrente);
        }

        internal void CaricaDocumentiInvioWeb()
        {
            // IdAziendaCorrente must have a value, because .Value is read directly.
            DipendentiInvioDocumenti = provider.GetDipendentiInvioDocumenti(IdAziendaCorrente.Value);
        }
        /// <summary>
        /// Moves activity from a source to a destination for the filtered company, then reloads all
        /// data.
        /// </summary>
        public void PastificioZenreZa()
        {
            WPFOperazioniStraordinarie w = new WPFOperazioniStraordinarie(this);
            w.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            // The operation date defaults to today before the dialog opens, and the dialog can
            // read it through this view model.
            DataOperazione = DateTime.Today;
            var result = w.ShowDialog();
            if (result == true)
            {
                // The wait cursor stays on until after the success message is closed. The normal
                // arrow cursor is set back only at the end.
                Mouse.OverrideCursor = Cursors.Wait;
                provider.OperazioniStraordinarieBis(IdAttivitaCedente, AziendaFiltro.Id, IdAttivitaDestinazione.Value, AnnoCorrente, DataOperazione);
                // Data is reloaded before the success message so the views already show the
                // result.
                CaricaDati();
                MessageBox.Show("Operazione effettuata con successo");
                Mouse.OverrideCursor = Cursors.Arrow;
            }           
        }

    }
}
