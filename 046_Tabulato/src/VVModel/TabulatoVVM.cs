/*
 * Drives the tabulation screen. It loads companies, all activities and the two list types, then
 * reacts to each change of list type by assembling the fourteen headings. For a type, the stored
 * row in TabellaParametri matching the licence is loaded. Empty fields in that row are filled once
 * from the shared server file, which is then emptied, and the result is copied into
 * TabulatoCorrente. Aggiorna writes the edited headings back, and Stampa builds one report row per
 * active activity or employee and opens the report modally.
 */
using System;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using System.Linq;
using Tabulato.Model;
using Tabulato.DataAccess;
using GestioneAnagrafica.DataAccess;
using Libreria;
using GestioneAnagrafica.Model;
using Aziende = GestioneAnagrafica.Model.Aziende;
using Controlli.Command;
using Main;
using System.IO;
using System.Xml;
using Libreria.GestioneTabelle;

namespace Tabulato.VVModel
{
    public class TabulatoVVM : ZENRELORModel
    {
        private int mesecorrente;
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }
        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        private ObservableCollection<Tabelle> ltipoelenchi;
        public ObservableCollection<Tabelle> LTipoElenchi
        {
            get { return ltipoelenchi; }
            set
            {
                ltipoelenchi = value;
                OnPropertyChanged("LTipoElenchi");
            }
        }

        private Aziende aziendacorrente;
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            // Setting a company reloads ListaAttivita for it and selects its first activity. The
            // value must not be null, because its Id is read right after the notification.
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
                CaricaAttivita(AziendaCorrente.Id);
            }
        }

        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        private Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        /// <summary>
        /// Loaded once in the constructor; ListaAttivita and the company printout are both filtered
        /// from it in memory by IdAziende.
        /// </summary>
        private ObservableCollection<Aziendeattivita> listaattivitatutte;
        public ObservableCollection<Aziendeattivita> ListaAttivitaTutte
        {
            get { return listaattivitatutte; }
            set
            {
                listaattivitatutte = value;
                OnPropertyChanged("ListaAttivitaTutte");
            }
        }

        /// <summary>
        /// Holds new objects built by CaricaAttivita, not the items of ListaAttivitaTutte, so edits
        /// to these do not reach the full list.
        /// </summary>
        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        private Model.Tabulato tabulatocorrente;
        public Model.Tabulato TabulatoCorrente
        {
            get { return tabulatocorrente; }
            set
            {
                tabulatocorrente = value;
                OnPropertyChanged("TabulatoCorrente");
            }
        }

        private bool tipoelencoenabled;
        public bool TipoElencoEnabled
        {
            get { return tipoelencoenabled; }
            set {
                tipoelencoenabled = value;
                OnPropertyChanged("TipoElencoEnabled");
            }
        }

        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }

        TabulatoProvider provider = null;
        /// <summary>
        /// "TABAZI" for list type Id 1 and "TABDIP" otherwise; it names the TabellaParametri table
        /// that the handler reads and Aggiorna writes.
        /// </summary>
        public string TipoTabulato { get; set; }

        /// <summary>
        /// Not null once the handler has run, because a new row with Codice set to the licence is
        /// made when none is stored.
        /// </summary>
        public ValoriTabulato ValoreTabulato { get; set; }

        public TabulatoVVM(TabulatoProvider provider) : base()
        {
            this.provider = provider;
            int mese, anno;
            InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);
            MeseCorrente = mese;
            AnnoCorrente = anno;
            ListaAziende = RicercaAziendaProvider.GetAziende();
            ListaAttivitaTutte = provider.CaricaAttivita();
            // Id 1 prints companies and Id 2 prints employees; Stampa treats any Id other than 1
            // as employees.
            LTipoElenchi = new ObservableCollection<Tabelle>();
            LTipoElenchi.Add(new Tabelle() { Id = 1, Descrizione = "Aziende" });
            LTipoElenchi.Add(new Tabelle() { Id = 2, Descrizione = "Dipendenti" });
            TabulatoCorrente = new Model.Tabulato();
            // Subscribe before setting TipoElenco: bridator setter raises CambiaTipoElenco at once, and
            // that handler loads the headings.
            TabulatoCorrente.CambiaTipoElenco += TabulatoCorrente_CambiaTipoElenco;
            // The first item has Id 1, so the handler takes the company branch and does not touch
            // ListaAttivita, which is only created further down. Setting a type with Id 2 here
            // would reach CaricaAttivita while ListaAttivita is still null.
            TabulatoCorrente.TipoElenco = LTipoElenchi.FirstOrDefault();
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => true);
            StampaCommand = new DelegateCommand(o => Stampa(), o => true);
            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);
            TipoElencoEnabled = false;
            ListaAttivita = new ObservableCollection<Aziendeattivita>();
        }

        private void TabulatoCorrente_CambiaTipoElenco(object sender, EventArgs e)
        {
            // Returns early when no type is chosen, leaving the previous headings and TipoTabulato
            // in place.
            if (TabulatoCorrente == null || TabulatoCorrente.TipoElenco == null) return;
            if (TabulatoCorrente.TipoElenco.Id == 1)
                TipoTabulato = "TABAZI";
            else
                TipoTabulato = "TABDIP";
            // If this shared file is absent, the merge is skipped and the headings come from the
            // local row alone.
            string percorsofile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\server.zenrelor";

            // Takes the first stored row whose Codice equals the licence; other rows in the same
            // table are ignored.
            ValoreTabulato = TabellaParametri.LetturaTabella<ValoriTabulato>(TipoTabulato, new ValoriTabulato()).Where(x => x.Codice == InfoGlobali.LicenzaUso).FirstOrDefault();
            if (ValoreTabulato == null)
            {
                ValoreTabulato = new ValoriTabulato();
                ValoreTabulato.Codice = InfoGlobali.LicenzaUso;
            }
            if (File.Exists(percorsofile))
            {
                XmlDocument doc = new XmlDocument();
                string nomefile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\server.zenrelor";
                doc.Load(nomefile);
                XmlElement root = doc.DocumentElement;
                // The node name is the type's Descrizione, so "Aziende" gives
                // "/DatiGenerali/Tabulato/Aziende"; changing a type's Descrizione changes which
                // node is read.
                XmlNodeList list = root.SelectNodes("/DatiGenerali/Tabulato/" + TabulatoCorrente.TipoElenco.Descrizione);
                if (list.Count > 0)
                {
                    //la prima volta carico i valori se ci sono dal server
                    foreach (XmlNode listelement in list)
                    {
                        // An emptied node has no children and is skipped. A node with children
                        // must hold all fourteen Campo elements, since a missing one makes the
                        // indexer return null and InnerText throw. When several nodes are filled,
                        // the last one wins.
                        if (listelement.FirstChild != null)
                        {
                            // i runs from 1 to 14 and is formatted "00" to build the names Campo01
                            // to Campo14. If no property has one of those names, GetProperty
                            // returns null and the call throws.
                            for (int i = 1; i < 15; i++)
                                TabulatoCorrente.GetType().GetProperty("Campo" + i.ToString("00")).SetValue(TabulatoCorrente, listelement["Campo" + i.ToString("00")].InnerText);
                        }
                    }
                    //riporto nei valori locali vuoti quelli letti dal server
                    for (int i = 1; i < 15; i++)
                    {
                        // A server value fills a local field only when the local field is null or
                        // empty. For example, local Campo03 "Netto" with server "Lordo" stays
                        // "Netto", while an empty local Campo04 with server "Ferie" becomes
                        // "Ferie".
                        string campodaremoto = (string)TabulatoCorrente.GetType().GetProperty("Campo" + i.ToString("00")).GetValue(TabulatoCorrente);
                        string campodalocale = (string)ValoreTabulato.GetType().GetProperty("Campo" + i.ToString("00")).GetValue(ValoreTabulato);
                        if (string.IsNullOrEmpty(campodalocale) && !string.IsNullOrEmpty(campodaremoto))
                            ValoreTabulato.GetType().GetProperty("Campo" + i.ToString("00")).SetValue(ValoreTabulato,campodaremoto);
                    }
                    //cancello tutti i dati dalla tabella remota
                    foreach (XmlNode listelement in list)
                    {
                        // RemoveAll keeps the element but drops bridator children, so the server values
                        // are taken over once only.
                        listelement.RemoveAll();
                    }
                    //salvo il documento
                    doc.Save(nomefile);
                }
            }
            //carico i valori dalla tabella locale
            for (int i = 1; i < 15; i++)
            {
                // Copies every field unconditionally, so null local fields clear the headings, and
                // the server values loaded earlier are replaced by the merged local row.
                string campodalocale = (string)ValoreTabulato.GetType().GetProperty("Campo" + i.ToString("00")).GetValue(ValoreTabulato);
                TabulatoCorrente.GetType().GetProperty("Campo" + i.ToString("00")).SetValue(TabulatoCorrente, campodalocale);
            }

            // Reset first so that switching back to Id 1 disables the company and activity choice.
            TipoElencoEnabled = false;
            if (TabulatoCorrente.TipoElenco.Id == 2)
            {
                TipoElencoEnabled = true;
                // The company with Id InfoGlobali.IdAziendaCorrente must be in ListaAziende. The
                // setter already reloads its activities, so the next CaricaAttivita call repeats
                // the same load.
                AziendaCorrente = ListaAziende.Where(z => z.Id == InfoGlobali.IdAziendaCorrente).FirstOrDefault();
                CaricaAttivita(AziendaCorrente.Id);
            }
        }

        /// <summary>
        /// Refills the existing collection instead of replacing it, so holders of ListaAttivita see
        /// the change through its notifications. AttivitaCorrente becomes the company's first
        /// activity, or null if it has none.
        /// </summary>
        private void CaricaAttivita(int idazienda)
        {
            ListaAttivita.Clear();
            foreach (Aziendeattivita item in ListaAttivitaTutte.Where(z => z.IdAziende == idazienda))
            {
                Aziendeattivita nuovoelemento = new Aziendeattivita();
                GestioneDB.CopiaProprieta(item, nuovoelemento);
                ListaAttivita.Add(nuovoelemento);
            }
            AttivitaCorrente = ListaAttivita.FirstOrDefault();
        }

        /// <summary>
        /// Copies the fourteen headings into ValoreTabulato, writes it to the table named by
        /// TipoTabulato, then reloads it so it reflects what was stored for the licence.
        /// </summary>
        private void Aggiorna()
        {
            for (int i = 1; i < 15; i++)
            {
                string campodatabulato = (string)TabulatoCorrente.GetType().GetProperty("Campo" + i.ToString("00")).GetValue(TabulatoCorrente);
                ValoreTabulato.GetType().GetProperty("Campo" + i.ToString("00")).SetValue(ValoreTabulato, campodatabulato);
            }
            TabellaParametri.AggiornaTabella(ValoreTabulato, TipoTabulato);
            ValoreTabulato = TabellaParametri.LetturaTabella<ValoriTabulato>(TipoTabulato, new ValoriTabulato()).Where(x => x.Codice == InfoGlobali.LicenzaUso).FirstOrDefault();
        }

        /// <summary>
        /// Each printable row becomes a TabulatoStampa carrying a copy of TabulatoCorrente's
        /// properties, with RagionprineVane replaced by the row label. The report gets the single
        /// parameter "Intestazione".
        /// </summary>
        private void Stampa()
        {
            List<ParametriReport> LParam = new List<ParametriReport>();
            ObservableCollection <TabulatoStampa> listatabulato = new ObservableCollection <TabulatoStampa>();
            ParametriReport p3 = new ParametriReport();
            p3.Nome = "Intestazione";
            if (TabulatoCorrente.TipoElenco.Id == 1)
            {
                p3.Valore = "Tabulato controllo elaborazioni aziende relativo a " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                LParam.Add(p3);
                // Companies are ordered by Codice, or by RagionprineVane when swStampaAlfabetica is
                // set. A company with no activities prints no row.
                var lista = ListaAziende.OrderBy(z => z.Codice);
                // The alphabetical order is a fresh sort of ListaAziende, so companies with the
                // same RagionprineVane keep their list order, not their Codice order.
                if (TabulatoCorrente.swStampaAlfabetica)
                    lista = ListaAziende.OrderBy(z => z.RagionprineVane);
                foreach (var record in lista)
                    foreach (Aziendeattivita item in ListaAttivitaTutte.Where(z => z.IdAziende == record.Id))
                    {
                        bool swok = true;
                        // Only an end date strictly before AllaData drops the activity. An
                        // activity ending on that same day, or with no end date, is kept.
                        if(TabulatoCorrente.AllaData != null)
                            if (item.DataFineAttivita != null && item.DataFineAttivita < TabulatoCorrente.AllaData)
                                swok = false;
                        if (swok)
                        {
                            TabulatoStampa nuovotabulato = new TabulatoStampa();
                            GestioneDB.CopiaProprieta(TabulatoCorrente, nuovotabulato);
                            // For example, company Codice 7 "Alfa" with activity 3 "Sede" gives
                            // "0007 Alfa/3 Sede".
                            nuovotabulato.RagionprineVane = record.Codice.ToString("0000") + " " + record.RagionprineVane +"/" + item.Codice.ToString() + " " + item.Descrizione;
                            listatabulato.Add(nuovotabulato);
                        }
                    }
            }
            else
            {
                p3.Valore = "Tabulato controllo elaborazioni dipendenti relativo a " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                LParam.Add(p3);
                // Requires AttivitaCorrente to be set, since its Id selects the employees; they
                // are fetched from the provider at print time.
                var lista = provider.CaricaDipendenti(AttivitaCorrente.Id).OrderBy(z => z.Progressivo);
                // OrderBy is stable, so sorting the Progressivo-ordered list by Nome leaves
                // employees with equal names in Progressivo order.
                if (TabulatoCorrente.swStampaAlfabetica)
                    lista = lista.OrderBy(z => z.Nome);
                foreach (var record in lista)
                {
                    bool swok = true;
                    // Same rule as for activities: only a DataLicenziamento strictly before
                    // AllaData drops the employee.
                    if (TabulatoCorrente.AllaData != null)
                        if (record.DataLicenziamento != null && record.DataLicenziamento < TabulatoCorrente.AllaData)
                            swok = false;    
                    if (swok)
                    {
                        TabulatoStampa nuovotabulato = new TabulatoStampa();
                        GestioneDB.CopiaProprieta(TabulatoCorrente, nuovotabulato);
                        // For example, Progressivo 12 with Nome "Alfa" gives "0012 Alfa " followed
                        // by the hire date in the current culture's short format.
                        nuovotabulato.RagionprineVane = record.Progressivo.ToString("0000") + " " + record.Nome + " " + record.DataAssunzione.ToShortDateString();
                        listatabulato.Add(nuovotabulato);
                    }
                }
            }
            ElsatixRepo frm = new ElsatixRepo("Tabulato", listatabulato, "TabulatoStampa.rdlc", LParam);
            frm.ShowDialog();
        }

        private void Chiudi()
        {
            // Nothing is saved here, so heading edits made since the last Aggiorna are not stored.
            InfoGlobali.ChiudiPagina("Tabulato");
        }
    }
}
