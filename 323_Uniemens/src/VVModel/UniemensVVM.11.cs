using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using Uniemens.Model;
using Libreria;
using System.Runtime.CompilerServices;
using System.Globalization;
using Controlli.Command;
using Controlli;
using System.Threading;
using Uniemens.DataAccess;
using Uniemens.DialogRicerca;
using System.Reflection;
using Uniemens.Model.GeneraleXML.Uniemens;
using Uniemens.Model.GeneraleXML.PosAgri;
using System.Xml.Serialization;
using ControlliTelematici;
using GestioneAnagrafica.Gestioni;
using Uniemens.DataAccess.UDB_Models;
using Microsoft.Win32;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : Libreria.ZENRELORModel
    {
        private void NuovoUniemensMesePrec()
        {
            UniemensMesePrecCorrente = new Uniemensmeseprec();
            UniemensMesePrecCorrente.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
            InputBox finput = new InputBox("Impostare il mese nel formato AAAA-MM", TipoTexbox.Normale, 7);
            finput.ShowDialog();
            if (finput == null || finput.Valore == null) return;
            string valore = finput.Valore.ToString();
            if (string.IsNullOrEmpty(valore)) return;         
            // The format must be "AAAA-MM": year in characters 0-3 and month in 5-6. Non-numeric
            // parts make the Convert calls below throw.
            if (valore.Length < 7)
            {
                MessageBox.Show("Verificare il formato del mese inserito", InfoGlobali.TitoloMessaggio);
                return;
            }
            byte wmese = Convert.ToByte(valore.Substring(5, 2));
            short wanno = Convert.ToInt16(valore.Substring(0, 4));

            // Only the month is range-checked; the year is parsed but not used further.
            if (wmese < 1 || wmese > 12)
            {
                MessageBox.Show("Verificare il formato del mese inserito", InfoGlobali.TitoloMessaggio);
                return;
            }
            // The record only gets AnnoMese here; saving happens later from the detail page.
            UniemensMesePrecCorrente.AnnoMese = valore;
            VediPageUniemensdipendenteMesePrecente();
        }

        private void AggiornaUniemensdipMesePrec()
        {
            provider.AggiornaUniemensdipMesePrec(UniemensMesePrecCorrente);
            Esci();
        }
        private void CancellaUniemensdipMesePrec()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaUniemensdipMesePrec(UniemensMesePrecCorrente);
            Esci();
        }

        private bool CanCancellaUniemensdipMesePrec()
        {
            if (UniemensMesePrecCorrente == null) return false;
            return UniemensMesePrecCorrente.Id != 0;
        }

        private void AggSettUniemensdipMesePrec()
        {
            TipoOperazSettimane = 7;
            ObservableCollection<ModelRicerca> listaddt = new ObservableCollection<ModelRicerca>(); ;
            DateTime wpmese = DateTime.MinValue;
            DateTime wdmese = DateTime.MinValue;
            int vecchiasett = 0;
            int nuovasett = 0;
            // The month comes from the stored "AAAA-MM" text, but the year is AnnoCorrente, not
            // the year in that text.
            byte wmese = Convert.ToByte(UniemensMesePrecCorrente.AnnoMese.Substring(5, 2));
            wpmese = new DateTime(AnnoCorrente, wmese, 1);
            // The last day of the month is the first day of the next month minus one; for February
            // 2024 that is 29 February.
            wdmese = wpmese.AddMonths(1).AddDays(-1);
            vecchiasett = LibreriaPaghe.Varie.SettimanaEmens(wpmese);
            nuovasett = LibreriaPaghe.Varie.SettimanaEmens(wdmese);

            // Offers every week number from the one holding day 1 to the one holding the last day,
            // using LibreriaPaghe.Varie.SettimanaEmens numbering.
            for (int i = vecchiasett; i <= nuovasett; i++) listaddt.Add(new ModelRicerca() { Codice = i.ToString(), Descrizione = "Settimana " + i });

            CaricaDialogRicerca(listaddt, "Seleziona una settimana da aggiungere");

        }
        private void CancSettUniemensdipMesePrec()
        {
            TipoOperazSettimane = 8;
            CaricaDialogRicerca(CaricaSettimanedaUniemens(UniemensMesePrecCorrente), "Seleziona una settimana da cancellare");
        }
        private bool CanCancSettUniemensdipMesePrec()
        {
            if (UniemensMesePrecCorrente == null) return false;
            return UniemensMesePrecCorrente.Id != 0;
        }

        private void AggEventiUniemensdipMesePrec()
        {
            TipoOperazSettimane = 9;
            VerificaEventiUniemens(UniemensMesePrecCorrente);
        }

        private bool CanAggEventiUniemensdipMesePrec()
        {
            if (UniemensMesePrecCorrente == null) return false;
            return UniemensMesePrecCorrente.Id != 0;
        }


        private void CancEventiUniemensdipMesePrec() 
        {
            TipoOperazSettimane = 12;
            ObservableCollection<ModelRicerca> listaddt = new ObservableCollection<ModelRicerca>();
            // Lists the event codes of the week held in SettimanaperEvento. Value 12 in
            // TipoOperazSettimane marks the result as an event to delete.
            foreach (Uniemenssettimane wuni in LUniemenssettimaneMP.Where(z => z.Settimana == SettimanaperEvento)) listaddt.Add(new ModelRicerca { Codice = wuni.CodiceEvento });
            if (listaddt.Count == 0)
            {
                MessageBox.Show("Non esistono eventi per questa settimana", InfoGlobali.TitoloMessaggio);
                return;
            }
            CaricaDialogRicerca(listaddt, "Seleziona un evento da cancellare");
        }

        private bool CanCancEventiUniemensdipMesePrec()
        {
            if (UniemensMesePrecCorrente == null) return false;
            return UniemensMesePrecCorrente.Id != 0;
        }


        public void CambiaTipoCoperturaSettimanaMesePre(Controlli.TextBox txt)
        {

            // The TextBox Tag holds the property name, for example a TipoCoperturaN property of
            // the previous-month record.
            PropertyInfo wproperty = UniemensMesePrecCorrente.GetType().GetProperty(txt.Tag.ToString());
            string wvaloreprima = wproperty.GetValue(UniemensMesePrecCorrente, null).ToString();
            InputBox finput = new InputBox("Inserisci il tipo di copertura", wvaloreprima, TipoTexbox.Normale, 1);

            finput.ShowDialog();
            if (finput == null || string.IsNullOrEmpty(wproperty.ToString())) return;

            string valore = finput.Valore.ToString();

            // Coverage codes accepted are only 0, 1, 2 and X; any other entry is ignored.
            if (valore != "0" && valore != "1" && valore != "2" && valore != "X") return;
            if (wvaloreprima != valore)
            {
                wproperty.SetValue(UniemensMesePrecCorrente, valore, null);
                // Saving also calls Esci, so the page closes after a change.
                AggiornaUniemensdipMesePrec();
                Pannello.Visibility = Visibility.Collapsed;
            }
        }

        /// <summary>
        /// Verifica la matrice delle settimane aggiungendo la settimana o cancellandola.
        /// Matrice settimana-codice (X,0,1,2)
        /// </summary>
        /// <param name="settimana">Settimana da aggiungere o cancellare</param>
        private void VerificaSettimaneMesePrec(byte settimana)
        {
            // Collects the filled week slots of the header as week number to coverage code. A week
            // number repeated in two slots would make Add throw ArgumentException.
            Dictionary<byte, string> wsettper = new Dictionary<byte, string>();
            for (int i = 1; i <= 6; i++)
            {
                byte wsett = 0;
                string wcodice = string.Empty;
                PropertyInfo wproperty = UniemensMesePrecCorrente.GetType().GetProperty("Settimana" + i.ToString());
                if (wproperty.GetValue(UniemensMesePrecCorrente, null) != null) wsett = (byte)wproperty.GetValue(UniemensMesePrecCorrente, null);
                wproperty = UniemensMesePrecCorrente.GetType().GetProperty("TipoCopertura" + i.ToString());
                if (wproperty.GetValue(UniemensMesePrecCorrente, null) != null) wcodice = (string)wproperty.GetValue(UniemensMesePrecCorrente, null);
                // Slots with week 0 (empty) are skipped. A null coverage code leaves wcodice as
                // string.Empty, so it still passes the null check here.
                if (wsett != 0 && wcodice != null) wsettper.Add(wsett, wcodice);
            }

            // Value 7 is set by AggSettUniemensdipMesePrec (add a week); any other value takes the
            // delete path.
            if (TipoOperazSettimane == 7)
            {
                if (wsettper.ContainsKey(settimana))
                {
                    MessageBox.Show("Attenzione settimana già esistente", InfoGlobali.TitoloMessaggio);
                    return;
                }
                // A newly added week starts with coverage code "X".
                wsettper.Add(settimana, "X");
            }
            else
            {
                if (MessageBox.Show("Confermi la cancellazione delle settimana e di tutti gli eventi associati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                wsettper.Remove(settimana);
                // Deleting a week also deletes bridator stored events in the database, as the
                // confirmation message says.
                provider.CancellaUniemensdipMesePrecSettimana(UniemensMesePrecCorrente.Id, settimana);
            }
            //Azzera le settimane nella testata
            for (int i = 1; i <= 6; i++)
            {
                PropertyInfo wproperty = UniemensMesePrecCorrente.GetType().GetProperty("Settimana" + i.ToString());
                wproperty.SetValue(UniemensMesePrecCorrente, null, null);
                wproperty = UniemensMesePrecCorrente.GetType().GetProperty("TipoCopertura" + i.ToString());
                wproperty.SetValue(UniemensMesePrecCorrente, string.Empty, null);
            }
            //Riscrive le settimane nella testata
            var wordkeyval = wsettper.OrderBy<KeyValuePair<byte, string>, byte>(entry => { return entry.Key; });
            int j = 1;
            foreach (KeyValuePair<byte, string> win in wordkeyval)
            {
                PropertyInfo wproperty = UniemensMesePrecCorrente.GetType().GetProperty("Settimana" + j.ToString());
                wproperty.SetValue(UniemensMesePrecCorrente, win.Key, null);
                wproperty = UniemensMesePrecCorrente.GetType().GetProperty("TipoCopertura" + j.ToString());
                wproperty.SetValue(UniemensMesePrecCorrente, win.Value, null);
                j++;
            }
            provider.AggiornaUniemensdipMesePrec(UniemensMesePrecCorrente);
            
            // Reloads the event lists so they match the renumbered slots.
            CaricaEventiperSettimanaMesePrec();
        }

        private void CaricaEventiperSettimanaMesePrec()
        {
            LUniemenssettimaneMP = provider.GetUniemensSettimaneMesePrec(UniemensMesePrecCorrente.Id);
            if (LUniemenssettimaneMP == null) return;
            Dictionary<string, int> diffaccreddaaggiungere = new Dictionary<string, int>();
            LEventiSettimanaMP1 = new ObservableCollection<string>();
            LEventiSettimanaMP2 = new ObservableCollection<string>();
            LEventiSettimanaMP3 = new ObservableCollection<string>();
            LEventiSettimanaMP4 = new ObservableCollection<string>();
            LEventiSettimanaMP5 = new ObservableCollection<string>();
            LEventiSettimanaMP6 = new ObservableCollection<string>();
            LEventiSettimanaDiffAccreditoMP = new ObservableCollection<string>();
            // List position t matches the header slot, so the events of slot 1 go into
            // LEventiSettimanaMP1 and so on; CaricaListaEventiSettimana finds the target list by
            // this lowercase name.
            ObservableCollection<ModelRicerca> listaelenco = CaricaSettimanedaUniemens(UniemensMesePrecCorrente);
            int t = 0;
            foreach (ModelRicerca win in listaelenco)
            {
                t++;
                IEnumerable<Uniemenssettimane> wuni = LUniemenssettimaneMP.Where(z => z.Settimana == Convert.ToByte(win.Codice));
                foreach (Uniemenssettimane w in wuni) CaricaListaEventiSettimana("leventisettimanamp" + t.ToString(), w.CodiceEvento);
            }

            // Rows with Settimana 0 hold credit differences rather than weekly events. They are
            // summed per event code, so two rows with 3 and 5 for the same code show as "CODE-8".
            foreach (Uniemenssettimane w in LUniemenssettimaneMP)
            {
                if (w.Settimana == 0)
                {
                    // DifferenzeAccredito.Value throws if a week-0 row has a null value.
                    if (diffaccreddaaggiungere.ContainsKey(w.CodiceEvento)) diffaccreddaaggiungere[w.CodiceEvento] = diffaccreddaaggiungere[w.CodiceEvento] + w.DifferenzeAccredito.Value;
                    else diffaccreddaaggiungere.Add(w.CodiceEvento, (int)w.DifferenzeAccredito.Value);
                }
            }

            if (diffaccreddaaggiungere.Count > 0)
            {
                foreach (KeyValuePair<string, int> w in diffaccreddaaggiungere) LEventiSettimanaDiffAccreditoMP.Add(w.Key + "-" + w.Value.ToString());
            }
        }

        private int ModificaEventiUniemensdipMesePrec(string parameter)
        {
            if (string.IsNullOrEmpty(parameter)) return 0;
            string messaggio = "Imposta la differenza di accredito";
            // For codes MB1 to MB5 the value is credit weeks times 100, so 2.5 weeks is entered as
            // 250.
            if (parameter == "MB1" || parameter == "MB2" || parameter == "MB3" || parameter == "MB4" || parameter == "MB5") messaggio = "Imposta le settimane accredito (x 100)";
            // The parameter has the form "EVENT-value", as built in
            // CaricaEventiperSettimanaMesePrec. With no "-", posiz is 0 and Substring(0, -1)
            // throws.
            int posiz = parameter.IndexOf("-") + 1;
            string evento = parameter.Substring(0, posiz - 1);
            object valore = parameter.Substring(posiz, parameter.Length - posiz);

            InputBox finput = new InputBox(messaggio, valore, TipoTexbox.DecimaleSEIvalore, 30);
            if (!finput.ShowDialog()) return 0;
            if (finput.Valore == null) return 0;

            Uniemenssettimane wuninew = new Uniemenssettimane();
            wuninew.IdUniemensmeseprec = UniemensMesePrecCorrente.Id;
            wuninew.Settimana = 0;
            wuninew.CodiceEvento = evento;
            // Convert.ToInt16 throws on values outside -32768..32767.
            wuninew.DifferenzeAccredito = Convert.ToInt16(finput.Valore);

            // The existing week-0 row for this event is always deleted first. A new one is written
            // only when the value is above zero, so entering 0 or a negative value removes the
            // difference.
            provider.CancellaUniemensdipMesePrecSettimanaEvento(wuninew);
            if (wuninew.DifferenzeAccredito > 0)
            {
                provider.AggiornaUniemensdipMesePrecSettimana(wuninew);
            }
            CaricaEventiperSettimanaMesePrec();
            return 0;
        }

        private int AutorizCIGUniemensdip(string parameter)
        {
            StackPanelBoolProperty = false;
            Pannello.Visibility = Visibility.Collapsed;
            UniemensAutCIGCausale = parameter;
            InfoPage.VediPage<UCUniemensAutorizCIGVisualizza>(ListaUC, this);
            return 0;
        }
        public void CaricaUniemensdipAutorizCIG()
        {
            LUniemensAutorizCIG = provider.GetUniemensAutorizCIG(UniemensDipendentiCorrente.Id, UniemensAutCIGCausale);
        }
        private void NuovoUniemensdipAutorizCIG()
        {
            UniemensAutorizCIGCorrente = new Uniemensautorizcig();
            UniemensAutorizCIGCorrente.IdUniemensdipendenti = UniemensDipendentiCorrente.Id;
            UniemensAutorizCIGCorrente.Causale = UniemensAutCIGCausale;
            VediPageUniemensdipAutorizCIG();
        }
        private void AggiornaUniemensdipAutorizCIG()
        {
            provider.AggiornaUniemensdipAutorizCIG(UniemensAutorizCIGCorrente);
            Esci();
        }
        private bool CanAggiornaUniemensdipAutorizCIG()
        {
            if (UniemensAutorizCIGCorrente == null) return false;
            return !string.IsNullOrEmpty(UniemensAutorizCIGCorrente.NumeroAutorizzazione);
        }


        private void CancellaUniemensdipAutorizCIG()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaUniemensdipAutorizCIG(UniemensAutorizCIGCorrente);
            Esci();
         }

        private bool CanCancellaUniemensdipAutorizCIG()
        {
            if (UniemensAutorizCIGCorrente == null) return false;
            return UniemensAutorizCIGCorrente.Id != 0;
        }

        public void VediPageUniemensdipAutorizCIG()
        {
            InfoPage.VediPage<UCUniemensAutorizCIG>(ListaUC, this);
        }

        private bool ListaUniemensCollaboratoriFiltroDati(object item)
        {
            Uniemenscollaboratori wunicol = (Uniemenscollaboratori)item;
            if (wunicol == null) return false;
            // The search ignores case, so "ros" finds "ROSSI".
            if (DescrizioneCollaboratoriFiltro != null && !string.IsNullOrEmpty(DescrizioneCollaboratoriFiltro))
                return wunicol.NomeDipendente.ToUpper().Contains(DescrizioneCollaboratoriFiltro.ToUpper());
            return true;
        }


        public void CaricaUniemensCollaboratori()
        {
            LUniemensCollaboratori = provider.GetUniemensCollaboratori(AziendaCorrente.Id, (short)AnnoCorrente, (byte)MeseCorrente);
            LUniemensCollaboratoriView = CollectionViewSource.GetDefaultView(LUniemensCollaboratori);
        }
        private void NuovoUniemensCollaboratori()
        {
            // Only the employees active at the first day of the current month are offered.
            DateTime riferimento = new DateTime(AnnoCorrente, MeseCorrente, 1);
            LDipendenti = provider.GetDipendenti(AziendaCorrente.Id, riferimento, true);
            ObservableCollection<ModelRicerca> elenco = new ObservableCollection<ModelRicerca>();
            foreach (Uniemensdipendenti wuni in LDipendenti) elenco.Add(new ModelRicerca { Codice = wuni.IdRapportiLavoroVarianti.ToString(), Descrizione = wuni.NomeDipendente });
            IUniemensModalDialogHost dialogHost = new UCUniemensModelDialogHost(elenco);
            dialogHost.Title = "Seleziona un collaboratore";
            dialogHost.Show(DialogClosedCollaboratori);
        }

        private void DialogClosedCollaboratori(IUniemensModalDialogHost dialogHost)
        {
            string iddipendente = ((UCUniemensModelDialog)dialogHost.HostedContent).ValoreRitorno;
            if (string.IsNullOrEmpty(iddipendente)) return;
            // Matches on IdRapportiLavoroVarianti, the code put into the dialog list.
            // Convert.ToInt32 needs the return value to be a number.
            Uniemensdipendenti wuni = LDipendenti.FirstOrDefault(z => z.IdRapportiLavoroVarianti == Convert.ToInt32(iddipendente));
            UniemensCollaboratoriCorrente = new Uniemenscollaboratori();
            UniemensCollaboratoriCorrente.IdAzienda = (short)AziendaCorrente.Id;
            UniemensCollaboratoriCorrente.Anno = (short)AnnoCorrente;
            UniemensCollaboratoriCorrente.Mese = (byte)MeseCorrente;
            UniemensCollaboratoriCorrente.NomeDipendente = wuni.NomeDipendente;
            UniemensCollaboratoriCorrente.CodiceFiscale = wuni.CodiceFiscale;
            UniemensCollaboratoriCorrente.CodiceComune = wuni.CodiceComune;
            UniemensCollaboratoriCorrente.TipoRapporto = wuni.TipoRapporto;
            VediPageUniemensCollaboratori();
        }

        public void VediPageUniemensCollaboratori()
        {
            InfoPage.VediPage<UCUniemensCollaboratori>(ListaUC, this);
        }

        private void AggiornaUniemensCollaboratori()
        {
            provider.AggiornaUniemensCollaboratori(UniemensCollaboratoriCorrente);
            Esci();
        }
        private bool CanAggiornaUniemensCollaboratori()
        {
            if (UniemensCollaboratoriCorrente == null) return false;
            // Saving is allowed only with a non-zero rate.
            return UniemensCollaboratoriCorrente.Aliquota != null && UniemensCollaboratoriCorrente.Aliquota != 0;
        }
        private void CancellaUniemensCollaboratori()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaUniemensCollaboratori(UniemensCollaboratoriCorrente);
            Esci();
        }

        private bool CanCancellaUniemensCollaboratori()
        {
            if (UniemensCollaboratoriCorrente == null) return false;
            return UniemensCollaboratoriCorrente.Id != 0;
        }

        private ObservableCollection<ModelRicerca> CaricaSettimanedaUniemens(object oggetto)
        {
            ObservableCollection<ModelRicerca> wlistaricerca = new ObservableCollection<ModelRicerca>();
            for (int i = 1; i <= 6; i++)
            {
                byte wsett = 0;
                string wcodice = string.Empty;
                PropertyInfo wproperty = oggetto.GetType().GetProperty("Settimana" + i.ToString());
                if (wproperty.GetValue(oggetto, null) != null) wsett = (byte)wproperty.GetValue(oggetto, null);
                wproperty = oggetto.GetType().GetProperty("TipoCopertura" + i.ToString());
                if (wproperty.GetValue(oggetto, null) != null) wcodice = (string)wproperty.GetValue(oggetto, null);
                if (wsett != 0 && wcodice != null) wlistaricerca.Add(new ModelRicerca() { Codice = wsett.ToString(), Descrizione = wcodice });
            }
            return wlistaricerca;
        }
        private void VerificaEventiUniemens(object oggetto)
        {
            CaricaDialogRicerca(CaricaSettimanedaUniemens(oggetto), "Seleziona una settimana");
        }



        public void EnpalsUniemens()
        {
            if (PosizioneEnpalsCorrente == null && AziendaCorrente.PosizioniEnpals != null)
                PosizioneEnpalsCorrente = AziendaCorrente.PosizioniEnpals.FirstOrDefault();
            InfoPage.VediPage<UCUniemensEnpalsVisualizza>(ListaUC, this);
        }

        internal void CaricaUniemensEnpals()
        {
            if (PosizioneEnpalsCorrente == null) return;
            LUniemensEnpals = provider.GetDatiEnpals(PosizioneEnpalsCorrente.Id, AnnoCorrente, MeseCorrente);

        }
        internal void VediPageUniemensEnpals()
        {
            DettagliEnpals = provider.GetDettaglioEnpals(TestataEnpalsCorrente.Id);
            AggiornaUniemensEnpalsCommand = new DelegateCommand(obj => AggiornaUniemensEnpals(), obj => CanAggiornaUniemensEnpals());
            CancellaUniemensEnpalsCommand = new DelegateCommand(obj => CancellaUniemensEnpals(), obj => CanCancellaUniemensEnpals());
            InfoPage.VediPage<UCUniemensEnpals>(ListaUC, this);
        }

        public bool CanCancellaUniemensEnpals()
        {
            // With detail rows present, deleting needs a selected row. With no rows, the header
            // itself can be deleted.
            if (DettaglioEnpalsCorrente == null && DettagliEnpals != null && DettagliEnpals.Count > 0) return false;
            if (DettaglioEnpalsCorrente != null && DettaglioEnpalsCorrente.Id != 0) return true;
            if (DettagliEnpals == null || DettagliEnpals.Count == 0) return true;
            return false;
        }

        /// <summary>
        /// Cancella le righe dell'enpals visualizzato oppure la testata se non ci sono righe
        /// </summary>
        public void CancellaUniemensEnpals()
        {
            // With a row selected, only that row is deleted. Otherwise the whole header by bridator id.
            if (DettaglioEnpalsCorrente != null)
                provider.CancellaUniemensEnpals(DettaglioEnpalsCorrente);
            else provider.CancellaUniemensEnpals(TestataEnpalsCorrente.Id);

            DettagliEnpals = provider.GetDettaglioEnpals(TestataEnpalsCorrente.Id);
            //Se non ci sono dati, esce e ritorna all'elenco uniemens
            if (DettagliEnpals == null || DettagliEnpals.Count == 0) Esci();
        }

        private bool CanAggiornaUniemensEnpals()
        {
            return DettaglioEnpalsCorrente != null;
        }
        private void AggiornaUniemensEnpals()
        {
            provider.AggiornaDettaglioEnpals(DettaglioEnpalsCorrente);
            DettagliEnpals = provider.GetDettaglioEnpals(TestataEnpalsCorrente.Id);
            // Clearing the selection turns off the Save command until a row is chosen again.
            DettaglioEnpalsCorrente = null;
        }

        public void CaricaUniemenspaposizioni()
        {
            if (AziendeEntiCorrente == null) return;
            LUniemensPaPosizioni = provider.GetUniemensPaPosizioni(AziendeEntiCorrente.Id, (short)AnnoCorrente, (byte)MeseCorrente);
        }
        private void AgricoliUniemens()
        {
            
            // Sets the flag marking the company for farm-worker positions before the page opens.
            AziendaCorrente.swUniemensPosAgri = true;
            if (AziendeEntiCorrente == null && AziendaCorrente.AziendeEnti != null)
                AziendeEntiCorrente = AziendaCorrente.AziendeEnti.FirstOrDefault();
            UniemensGenerazioneCorrente = new Uniemensgenerazione();

            UniemensCorrezioneCorrente = null;
            
            if (AziendaCorrente.AziendeEnti != null)
            {
                Aziendeenti w = AziendaCorrente.AziendeEnti.FirstOrDefault();
                // The submission office is the first two plus the last two characters of the
                // registration number, so "AB12345CD" gives "ABCD". A number shorter than two
                // characters makes Substring throw.
                if (w != null)
                    UniemensGenerazioneCorrente.SedePresentazione = w.Matricola.Substring(0, 2) + w.Matricola.Substring(w.Matricola.Length - 2, 2);
            }
            InfoPage.VediPage<UCUniemensPaposizioneVisualizza>(ListaUC, this);
        }

        private void GeneraFileUniemensPosAgri()
        {
            UniemensGenerazioneCorrente = new Uniemensgenerazione();

            UniemensCorrezioneCorrente = null;
            if (AziendaCorrente.AziendeEnti != null)
            {
                Aziendeenti w = AziendaCorrente.AziendeEnti.FirstOrDefault();
                if (w != null)
                    UniemensGenerazioneCorrente.SedePresentazione = w.Matricola.Substring(0, 2) + w.Matricola.Substring(w.Matricola.Length - 2, 2);

            }
            InfoPage.VediPage<UCUniemensGeneraFilePosAgri>(ListaUC, this);
        }

        public void VediPageUniemensPaposizione()
        {
            StackPanelBoolProperty = true;
            InfoPage.VediPage<UCUniemensPaposizione>(ListaUC, this);
        }
        
        /// <summary>
        /// Crea il file per le posizioni agricole.
        /// Apre un thread per la creazione del file per evitare il blocco del programma in scrittura del file
        /// </summary>
        private void CreaFileUniemensPosAgri()
        {
            // Starts file creation on a separate thread so the window stays responsive while the
            // file is written; the lambda runs CreaFileUniemensPosAgriThread.
            Thread wThread = new Thread(() => { CreaFileUniemensPosAgriThread(); });
            // This takes the UI thread's culture object itself, so setting the comma separator
            // below also changes number formatting on the UI thread, not only on the worker.
            System.Globalization.CultureInfo ci = Thread.CurrentThread.CurrentCulture;
            // With "," as decimal separator, 1234.5 is formatted as "1234,5" on both threads from
            // here on.
            ci.NumberFormat.NumberDecimalSeparator = ",";
            wThread.CurrentCulture = ci;
            // The worker is set to STA before Start, as WPF objects need; this call must come
            // before Start.
            wThread.SetApartmentState(ApartmentState.STA);
            wThread.Start();
        }
    }
}
