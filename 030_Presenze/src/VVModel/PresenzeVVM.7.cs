using Libreria;
using GestioneAnagrafica.Model;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Reflection;
using Presenze.Model;
using Presenze.DataAccess;
using System.IO;
using Main;
using Libreria.GestioneTabelle;
using LibreriaPaghe.VoceCedolino;
using LibreriaPaghe.Model;
using LibreriaPaghe.DataAccess;
using LibreriaPaghe.Varie;
using System.Collections.ObjectModel;

namespace Presenze.VVModel
{
    public partial class PresenzeVVM: ZENRELORModel
    {
        /// <summary>
        /// Tipi di gestioni presenze per unita culturali
        /// </summary>
        public enum EGestioneUC
        {
            Normale=1,DaElenco
        }

        /// <summary>
        /// Prints the attendance report chosen by TipoStampaCommesse.Id: 1 totals per job order, 2
        /// totals per employment relationship, 3 the anomaly check. Any other Id does nothing.
        /// </summary>
        internal void StampaCommesse()
        {
            int numero = 1;
            ObservableCollection<StampaCommesse> listastampa = null;
            ObservableCollection<StampaCommesse> listaraggruppata = null;
            List<StampaCommesse> listatemp = null;
            StampaCommesse elem = null;
            ObservableCollection<object> listareport = null;
            List<ParametriReport> parametri = null;
            ParametriReport parametro = null;
            ParametriReport parametro2 = null;
            ElsatixRepo win2;
            switch (TipoStampaCommesse.Id)
            {
                case 1:
                    // Sorting by job order and then date puts the detail rows in the order the
                    // report shows them. The grouping below does not depend on this order.
                    listastampa = new ObservableCollection<StampaCommesse>(provider.GetPresenzeCommesse(AziendaCorrente.Id, DipendenteCorrente, CommessaCorrente, DataInizio, DataFine).OrderBy(o => o.IdCommessa).ThenBy(o => o.Data));
                    listaraggruppata = new ObservableCollection<StampaCommesse>();
                    foreach (var item in listastampa)
                    {
                        // Snapshot of the summary rows already built for this job order. New rows
                        // are added both here and to listaraggruppata so the two stay in step for
                        // this item.
                        listatemp = new List<StampaCommesse>(listaraggruppata.Where(x => x.IdCommessa == item.IdCommessa));
                        //Trovo l'elemento tra quelli che ho già inserito
                        elem = listatemp.FirstOrDefault();
                        //Se quell'elemento non lo posso trova lo creo
                        if (elem == null)
                        {
                            elem = new StampaCommesse() { IdCommessa = item.IdCommessa };
                            listaraggruppata.Add(elem);
                            listatemp.Add(elem);
                        }
                        // Ordinary hours always go on the first summary row of the group, even
                        // when codes later spill into extra rows.
                        elem.OreOrdinarie = elem.OreOrdinarie.AggiungiValore(item.OreOrdinarie);
                        // Each detail row carries up to seven code/hours pairs named Causale1..7
                        // and Ore1..7. They are read by reflection, so renaming those properties
                        // breaks this loop at run time.
                        for (int i = 1; i <= 7; i++)
                        {
                            var valorecausale = item.GetType().GetProperty("Causale" + i.ToString()).GetValue(item, null);
                            if (valorecausale != null)
                            {
                                string causale = valorecausale.ToString();
                                // A code keeps one fixed slot across all rows of the group, so
                                // every later occurrence of the same code adds to the same column.
                                elem = listatemp.FirstOrDefault(x => x.Causale1 == causale.ToString() || x.Causale2 == causale.ToString() || x.Causale3 == causale.ToString() || x.Causale4 == causale.ToString() || x.Causale5 == causale.ToString() || x.Causale6 == causale.ToString() || x.Causale7 == causale.ToString());
                                if (elem == null)
                                {
                                    //prendo una causale vuota e se non la posso trova la creo
                                    elem = listatemp.FirstOrDefault(x => x.Causale1 == null || x.Causale2 == null || x.Causale3 == null || x.Causale4 == null || x.Causale5 == null || x.Causale6 == null || x.Causale7 == null);
                                    if (elem == null)
                                    {
                                        elem = new StampaCommesse() { IdCommessa = item.IdCommessa, Causale1 = causale.ToString() };
                                        listaraggruppata.Add(elem);
                                        listatemp.Add(elem);
                                    }
                                    else
                                    {
                                        // This fills the first empty slot in slot order. The row
                                        // was chosen by a null test, but this check also treats ""
                                        // as empty.
                                        if (string.IsNullOrEmpty(elem.Causale1))
                                            elem.Causale1 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale2))
                                            elem.Causale2 = causale.ToString();
                                        else if(string.IsNullOrEmpty(elem.Causale3))
                                            elem.Causale3 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale4))
                                            elem.Causale4 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale5))
                                            elem.Causale5 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale6))
                                            elem.Causale6 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale7))
                                            elem.Causale7 = causale.ToString();
                                    }
                                }
                                // A code with no hours, or zero hours, counts as 1. The totals
                                // then hold a count of occurrences instead of hours.
                                decimal? value = (decimal?)item.GetType().GetProperty("Ore" + i.ToString()).GetValue(item, null);
                                //se le ore non ci sono le metto a uno
                                if (value == null || value == 0)
                                    value = numero;
                                // Finds the slot now holding the code and adds the value there.
                                // The loop stops at the first match, so a code is never counted
                                // twice in one row.
                                for (int x = 1; x <= 7; x++)
                                {
                                    var causalein = elem.GetType().GetProperty("Causale" + x.ToString()).GetValue(elem, null);
                                    if (causale != null && causalein.ToString() == causale)
                                    {
                                        decimal? ore = (decimal?)elem.GetType().GetProperty("Ore" + x.ToString()).GetValue(elem, null);
                                        ore = ore.AggiungiValore(value);
                                        elem.GetType().GetProperty("Ore" + x.ToString()).SetValue(elem, ore);
                                        break;
                                    }
                                }
                            }
                        }
                    }
                    // The report gets two datasets in this order: the sorted detail rows first,
                    // then the grouped totals.
                    listareport = new ObservableCollection<object>();
                    listareport.Add(listastampa);
                    listareport.Add(listaraggruppata);
                    parametri = new List<ParametriReport>();
                    parametro = new ParametriReport();
                    parametro.Nome = "Intestazione";
                    parametro.Valore = "Azienda " + AziendaCorrente.RagionprineVane;
                    parametri.Add(parametro);
                    parametro2 = new ParametriReport();
                    parametro2.Nome = "Intestazione1";
                    parametro2.Valore = "Stampa presenze per commessa dal " + this.DataInizio.ToShortDateString() + " al " + this.DataFine.ToShortDateString();
                    if (DipendenteCorrente != null)
                        parametro2.Valore += " per il dipendente " + DipendenteCorrente.Nome;
                    if (CommessaCorrente != null)
                        parametro2.Valore += " per la commessa " + CommessaCorrente.Codice + " " + CommessaCorrente.Descrizione;
                    parametri.Add(parametro2);
                    win2 = new ElsatixRepo("Presenze", listareport, "StampaCommesse.rdlc", parametri, true, "StampaCommesseTotali");
                    win2.ShowDialog();
                    break;
                case 2:
                    // Same grouping as case 1, but the key is IdRapportoLavoro. It is stored in
                    // IdCommessa so the same StampaCommesse shape and subreport can be reused.
                    listastampa = new ObservableCollection<StampaCommesse>(provider.GetPresenzeCommesse(AziendaCorrente.Id, DipendenteCorrente, CommessaCorrente, DataInizio, DataFine).OrderBy(o=>o.NomeDipendente).ThenBy(o=>o.Matricola).ThenBy(o => o.Data));
                    listaraggruppata = new ObservableCollection<StampaCommesse>();
                    foreach (var item in listastampa)
                    {
                        // The group key here is the employment relationship, compared through
                        // IdCommessa because that is where it was stored.
                        listatemp = new List<StampaCommesse>(listaraggruppata.Where(x => x.IdCommessa == item.IdRapportoLavoro));
                        //Trovo l'elemento tra quelli che ho già inserito
                        elem = listatemp.FirstOrDefault();
                        //Se quell'elemento non lo posso trova lo creo
                        if (elem == null)
                        {
                            // IdCommessa holds the relationship id here, not a job order.
                            elem = new StampaCommesse() { IdCommessa = item.IdRapportoLavoro};
                            listaraggruppata.Add(elem);
                            listatemp.Add(elem);
                        }
                        // Ordinary hours stay on the first summary row of the employee, as in case
                        // 1.
                        elem.OreOrdinarie = elem.OreOrdinarie.AggiungiValore(item.OreOrdinarie);
                        for (int i = 1; i <= 7; i++)
                        {
                            var valorecausale = item.GetType().GetProperty("Causale" + i.ToString()).GetValue(item, null);
                            if (valorecausale != null)
                            {
                                string causale = valorecausale.ToString();
                                elem = listatemp.FirstOrDefault(x => x.Causale1 == causale.ToString() || x.Causale2 == causale.ToString() || x.Causale3 == causale.ToString() || x.Causale4 == causale.ToString() || x.Causale5 == causale.ToString() || x.Causale6 == causale.ToString() || x.Causale7 == causale.ToString());
                                if (elem == null)
                                {
                                    //prendo una causale vuota e se non la posso trova la creo
                                    elem = listatemp.FirstOrDefault(x => x.Causale1 == null || x.Causale2 == null || x.Causale3 == null || x.Causale4 == null || x.Causale5 == null || x.Causale6 == null || x.Causale7 == null);
                                    if (elem == null)
                                    {
                                        elem = new StampaCommesse() { IdCommessa = item.IdRapportoLavoro, Causale1 = causale.ToString() };
                                        listaraggruppata.Add(elem);
                                        listatemp.Add(elem);
                                    }
                                    else
                                    {
                                        if (string.IsNullOrEmpty(elem.Causale1))
                                            elem.Causale1 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale2))
                                            elem.Causale2 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale3))
                                            elem.Causale3 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale4))
                                            elem.Causale4 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale5))
                                            elem.Causale5 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale6))
                                            elem.Causale6 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale7))
                                            elem.Causale7 = causale.ToString();
                                    }
                                }
                                // Missing or zero hours count as 1, as in case 1.
                                decimal? value = (decimal?)item.GetType().GetProperty("Ore" + i.ToString()).GetValue(item, null);
                                //se le ore non ci sono le metto a uno
                                if (value == null || value == 0)
                                    value = numero;
                                for (int x = 1; x <= 7; x++)
                                {
                                    var causalein = elem.GetType().GetProperty("Causale" + x.ToString()).GetValue(elem, null);
                                    if (causale != null && causalein.ToString() == causale)
                                    {
                                        decimal? ore = (decimal?)elem.GetType().GetProperty("Ore" + x.ToString()).GetValue(elem, null);
                                        ore = ore.AggiungiValore(value);
                                        elem.GetType().GetProperty("Ore" + x.ToString()).SetValue(elem, ore);
                                        break;
                                    }
                                }
                            }
                        }
                    }
                    listareport = new ObservableCollection<object>();
                    listareport.Add(listastampa);
                    listareport.Add(listaraggruppata);
                    parametri = new List<ParametriReport>();
                    parametro = new ParametriReport();
                    parametro.Nome = "Intestazione";
                    parametro.Valore = "Azienda " + AziendaCorrente.RagionprineVane;
                    parametri.Add(parametro);
                    parametro2 = new ParametriReport();
                    parametro2.Nome = "Intestazione1";
                    parametro2.Valore = "Stampa presenze per dipendente dal " + this.DataInizio.ToShortDateString() + " al " + this.DataFine.ToShortDateString();
                    if (DipendenteCorrente != null)
                        parametro2.Valore += " per il dipendente " + DipendenteCorrente.Nome;
                    if (CommessaCorrente != null)
                        parametro2.Valore += " per la commessa " + CommessaCorrente.Codice + " " + CommessaCorrente.Descrizione;
                    parametri.Add(parametro2);
                    win2 = new ElsatixRepo("Presenze", listareport, "StampaDipendentiCommesse.rdlc", parametri, true, "StampaCommesseTotali");
                    win2.ShowDialog();
                    break;
                case 3:
                    // With no employee selected, the check runs on every loaded employee. Job
                    // order and employee filters are passed as null, so only the date range limits
                    // it.
                    ObservableCollection<Dipendenti> listadip = new ObservableCollection<Dipendenti>();
                    if(DipendenteCorrente!=null)
                    {
                        listadip.Add(DipendenteCorrente);
                    }
                    else
                    {
                        listadip = new ObservableCollection<Dipendenti>(ListaDipendenti);
                    }
                    listastampa = new ObservableCollection<StampaCommesse>(provider.GetQuadraturaCommesse(AziendaCorrente.Id,null, null, DataInizio, DataFine,listadip).OrderBy(o => o.NomeDipendente).ThenBy(o => o.Matricola).ThenBy(o => o.Data));
                    parametri = new List<ParametriReport>();
                    parametro = new ParametriReport();
                    parametro.Nome = "Intestazione";
                    parametro.Valore = "Azienda " + AziendaCorrente.RagionprineVane;
                    parametri.Add(parametro);
                    parametro2 = new ParametriReport();
                    parametro2.Nome = "Intestazione1";
                    parametro2.Valore = "Stampa dipendenti con anomalie dal " + this.DataInizio.ToShortDateString() + " al " + this.DataFine.ToShortDateString();
                    parametri.Add(parametro2);
                    // A single dataset is used. No grouping happens here, and no filter text is
                    // added to the heading.
                    win2 = new ElsatixRepo("Presenze", listastampa, "StampaQuadratureCommesse.rdlc", parametri);
                    win2.ShowDialog();
                    break;
            }
        }

        /// <summary>
        /// Opens the rest-day dialog for the current employee and month. Only when the dialog is
        /// confirmed are the daily hours updated and the rest days saved.
        /// </summary>
        public void GestioneRisposi()
        {
            ListaRiposi = provider.LeggiRiposi(DipendenteCorrente,this.AnnoCorrente,this.MeseCorrente);
            WPFGestioneRiposi win = new WPFGestioneRiposi(this);
            win.ShowDialog();
            if(win.DialogResult==true)
            {
                foreach(Presenzeriposi item in ListaRiposi)
                {
                    // With a substitute date, the rest day gets a normal day's hours and the
                    // substitute day is set to 0. The hours are moved, not added.
                    if (!item.DataSostitutiva.IsNullOrZero())
                    {
                        DipendentiOreGiorno var= provider.CercaDipendentiVarianti(DipendenteCorrente, item.DataSostitutiva.Value);
                        // One normal day is weekly hours divided by 6, rounded to 2 decimals. For
                        // example, 40 / 6 gives 6.67.
                        decimal Ore = Math.Round(var.OreSettimanali.Value / 6, 2);
                        // Valore and ValoreAppoggio are set together so both fields agree after
                        // the move.
                        Presenze.Model.Presenze daaggiungerefesta = ListaPresenze.FirstOrDefault(x => x.Data == item.Data);
                        if (daaggiungerefesta != null)
                        {
                            daaggiungerefesta.Valore = Ore;
                            daaggiungerefesta.ValoreAppoggio = Ore;
                        }
                        Presenze.Model.Presenze daaggiungeresisposta = ListaPresenze.FirstOrDefault(x => x.Data == item.DataSostitutiva);
                        if (daaggiungeresisposta != null)
                        {
                            daaggiungeresisposta.Valore = 0;
                            daaggiungeresisposta.ValoreAppoggio = 0;
                        }
                    }
                    else
                    {
                        // A deleted swap gives the rest day back bridator daily hours. The rate is read
                        // from the variant valid on the following day.
                        if(item.swElimina==true)
                        {
                            DipendentiOreGiorno var = provider.CercaDipendentiVarianti(DipendenteCorrente, item.Data.AddDays(1));
                            //Sono nell'ipotesi che ci siano due riposi di seguito quindi il riposo è già stata impostato a zero e devo lasciarlo così
                            if (var != null)
                            {
                                // No variant for the next day means no change, so the day keeps
                                // the value it already has.
                                decimal Ore = Math.Round(var.OreSettimanali.Value / 6, 2);
                                Presenze.Model.Presenze daaggiungeresisposta = ListaPresenze.FirstOrDefault(x => x.Data == item.Data);
                                if (daaggiungeresisposta != null)
                                {
                                    daaggiungeresisposta.Valore = Ore;
                                    daaggiungeresisposta.ValoreAppoggio = Ore;
                                }
                            }
                        }
                    }
                }
                // Saves all rest days after the in-memory hours are updated, including deleted and
                // unchanged ones.
                provider.RegistraRiposi(ListaRiposi);
            }
        }

        /// <summary>
        /// Builds one row per employee per day and writes it to a spreadsheet. Column 5 holds
        /// ordinary hours, and each later column holds one attendance code, in the order the codes
        /// are first met.
        /// </summary>
        internal void EsportaPresenzePeriodo()
        {
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizio, DataFine);
            List<int> listaidcodici = new List<int>();
            ObservableCollection<EsportaPresenze> listastampa = new ObservableCollection<EsportaPresenze>();
            foreach (Dipendenti dipen in ListaDipendenti)
            {
                // CaricaPresenzeStampa reads DipendenteCorrente, so the loop leaves the last
                // employee selected when it ends.
                DipendenteCorrente = dipen;
                CaricaPresenzeStampa();
                if (ListaPresenze.Count() > 0)
                {
                    foreach (Presenze.Model.Presenze presenza in ListaPresenze)
                    {
                        // Days with zero ordinary hours create a row only if they carry codes.
                        if (presenza.Valore != 0)
                        {
                            EsportaPresenze esp = listastampa.FirstOrDefault(z => z.IdRapportoLavoro == DipendenteCorrente.IdRapporto && z.Giorno == presenza.Data);
                            if (esp == null)
                            {
                                esp = new EsportaPresenze();
                                esp.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                                esp.Giorno = presenza.Data;
                                esp.Matricola = DipendenteCorrente.Matricola;
                                esp.RagionprineVane = DipendenteCorrente.Nome;
                                esp.CodiceFiscale = DipendenteCorrente.CodiceFiscale;
                                // Slot 0 holds ordinary hours and slots 1.. hold codes, so at most
                                // 98 distinct codes fit.
                                esp.Valore = new decimal?[99];
                                listastampa.Add(esp);
                            }
                            // Adds to slot 0, so repeated records for the same day add up instead
                            // of replacing each other.
                            esp.Valore[0] = esp.Valore[0].AggiungiValore(presenza.Valore);
                        }
                        foreach (PresenzeGestioneCodici codici in presenza.PresenzeGestioneCodici)
                        {
                            // Column positions are shared across all employees. A code keeps the
                            // index it got the first time it appeared.
                            int idposizione = listaidcodici.IndexOf(codici.CodicePresenza.Id);
                            //Se non esiste in lista quindi value è -1
                            if (idposizione < 0)
                            {
                                listaidcodici.Add(codici.CodicePresenza.Id);
                                idposizione = listaidcodici.IndexOf(codici.CodicePresenza.Id);
                            }
                            // Shifted by one because slot 0 is ordinary hours.
                            idposizione += 1;
                            EsportaPresenze esp = listastampa.FirstOrDefault(z => z.IdRapportoLavoro == DipendenteCorrente.IdRapporto && z.Giorno == presenza.Data);
                            if (esp == null)
                            {
                                esp = new EsportaPresenze();
                                esp.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                                esp.Giorno = presenza.Data;
                                esp.Matricola = DipendenteCorrente.Matricola;
                                esp.RagionprineVane = DipendenteCorrente.Nome;
                                esp.CodiceFiscale = DipendenteCorrente.CodiceFiscale;
                                esp.Valore = new decimal?[99];
                                listastampa.Add(esp);
                            }
                            decimal? valoreapp = codici.Valore;
                            // Codes that don't take hours count 1 per occurrence.
                            if (!codici.CodicePresenza.swInputOre)
                                valoreapp = 1;
                            esp.Valore[idposizione] = esp.Valore[idposizione].AggiungiValore(valoreapp);
                        }
                    }
                }
            }
            Assembly ApplicazioneCorrente = this.GetType().Assembly;
            string persorsolavoro = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string nomeprovv = "EsportazionePresenze_" + DataInizio.ToShortDateString() + "_" + DataFine.ToShortDateString();
            // Slashes from short dates would be read as folder separators in the file name.
            nomeprovv = nomeprovv.Replace("/","-");
            string percorsofile = Libreria.Varie.SalvaFile(persorsolavoro, nomeprovv, "xlsx");
            if (!string.IsNullOrEmpty(percorsofile))
            {
                // The file is deleted just after the helper is created and before writing, so
                // SaveAs writes a new file.
                FunzioniExcel fun = new FunzioniExcel(percorsofile, true);
                if (File.Exists(percorsofile))
                    File.Delete(percorsofile);
                int rigapartenza = 1;
                fun.CambiaFoglio(1);
                fun.ScriviCella(1, 1, "Matricola");
                fun.ScriviCella(1, 2, "Nominativo");
                fun.ScriviCella(1, 3, "CodiceFiscale");
                fun.ScriviCella(1, 4, "Data");
                fun.ScriviCella(1, 5, "Ord.");
                int cella = 6;
                // Header labels come from ListaPresenzecodici. First throws if an Id collected
                // above is missing from it.
                for (int i = 1; i <= listaidcodici.Count(); i++)
                {
                    string risultato = string.Empty;
                    risultato = ListaPresenzecodici.First(x=>x.Id==listaidcodici[i-1]).Codice;
                    fun.ScriviCella(1, cella, risultato);
                    cella++;
                }
                foreach (EsportaPresenze esp in listastampa)
                {
                    rigapartenza++;
                    fun.ScriviCella(rigapartenza, 1, esp.Matricola);
                    fun.ScriviCella(rigapartenza, 2, esp.RagionprineVane);
                    fun.ScriviCella(rigapartenza, 3, esp.CodiceFiscale);
                    fun.ScriviCella(rigapartenza, 4, esp.Giorno);
                    cella = 5;
                    // Runs from 0 up to Count inclusive, so the ordinary-hours slot is written
                    // first and then one slot per code.
                    for (int i = 0; i <= listaidcodici.Count(); i++)
                    {
                        fun.ScriviCella(rigapartenza, cella, esp.Valore[i]);
                        cella++;
                    }
                }
                fun.SaveAs(percorsofile);
                fun.Close();
            }
            // The message appears only if the file exists. A cancelled save dialog shows nothing.
            if (File.Exists(percorsofile))
                System.Windows.MessageBox.Show("File generato correttamente!");
        }
    }
    public class trascodifica
    {
        public string VOCEINP { get; set; }
        public string VOCEOUT { get; set; }
        public string DESCRIZIONE { get; set; }
        public string VOCEPRES { get; set; }
    }
}
