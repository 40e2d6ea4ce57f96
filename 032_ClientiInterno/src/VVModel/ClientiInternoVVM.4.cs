/*
 * Builds exports, reports and contract edits on the client view model, all working on shared state
 * such as ListaClientiStampa, ItemCorrente and EsercizioFE. ExportaCP and ExportaSiges read client
 * rows plus registry data and write files: the first writes a semicolon-separated text file with
 * one line per client group, and the second writes one row per FE year record fetched from the
 * activations web service. StampaClientiFatturato and StampaClientiFatturatoProdotto both rebuild
 * ListaClientiStampa through CalcoloFatturato before handing it to the report viewer, so any
 * earlier content of that list is replaced. The contract methods change the store through the
 * provider first and touch ItemCorrente.ListaCtrpaghe only when that call returns true.
 */
using ClientiInterno.DataAccess;
using ClientiInterno.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.FunzioniUtility;
using Libreria;
using Libreria.FunzioniExcel;
using Libreria.GestioneTabelle;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;

namespace ClientiInterno.VVModel
{
    public partial class ClientiInternoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Writes one line per client group (rows sharing DescrizioneOrdinamento) whose LicenzaUso
        /// is nonzero and whose summed TotaleCanone is nonzero. Most columns get empty or fixed
        /// values, and only identity, contact and legal-address fields come from the registry
        /// record.
        /// </summary>
        internal void ExportaCP()
        {
            ListaClientiStampa = provider.GetClientiStampa(this);
            // Sorting by DescrizioneOrdinamento places all rows of a group next to each other. The
            // skip on intanzi below relies on this to write each group once.
            ListaClientiStampa = new ObservableCollection<Stampa>(ListaClientiStampa.OrderBy(x => x.DescrizioneOrdinamento));
            string NomeFileDb = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\exportdnr.csv";
            // A StreamWriter built from a path alone truncates an existing file, so each run
            // replaces the previous export.
            StreamWriter file1 = new StreamWriter(NomeFileDb);
          
            string intestazione = string.Empty;

            // The header fixes the column order, and the appends below follow it one field per
            // header name. Adding or moving a column means changing both the header and the
            // matching append.
            file1.WriteLine(@"Nome Azienda;Numero Azienda;Partita IVA;Sito Web;Membro di;Email;Proprietario;Vecchio campo email privacy;Telefono;Indirizzo Pec;Altro Telefono;TELEFONO COMMERCIALE;Blocca Email Automatiche;Coordinate Bancarie;Tipo;SDI;Fatturato;Codice Esterno;Dipendenti;Assegnato a;Periodo Creazione;Periodo Modifica;Codice RiUm;Creator;CCNL;Priorità assistenza;LinkedIn;Facebook;Descrizione ATECO;Codice ATECO;IBAN;Codice Fiscale;Prezzo a giornata;Centro di fatturazione ;Tipologia;Software NO CP;Consulente NO CP;Indirizzo (Fatturazione);Indirizzo (Spedizione);Citta`  (Fatturazione);Citta`  (Spedizione);Provincia (Fatturazione);Provincia (Spedizione);CAP (Fatturazione);CAP (Spedizione);Stato (Fatturazione);Stato (Spedizione);Descrizione Attività;Categoria Merceologica;Categoria merceologica interna;Settore Merceologico;Tipo produzione;Descrizione;Informazioni utili sul cliente;Firmatario Privacy;1 - Contatto in copia;2 - Contatto in copia;3 - Contatto in copia;4 - Contatto in copia;5 - Contatto in copia;Stato invio Privacy;Riceve newsletter");
            string intanzi = string.Empty;
            // Rows with LicenzaUso zero are never written, but their TotaleCanone still counts in
            // the group sum at the next step, because that sum is taken over the whole list.
            foreach (Stampa cliente in ListaClientiStampa.Where(x => x.LicenzaUso != 0))
            {

                // intanzi holds the key of the last group written, so the remaining rows of that
                // group are skipped here.
                if (cliente.DescrizioneOrdinamento == intanzi) continue;
               
                // Example: rows A (10), A (5), B (0). A is written once with a sum of 15, while B
                // sums to zero and is skipped. A zero-sum group never updates intanzi, so each of
                // its rows repeats the sum and skips again.
                decimal sommacliente = ListaClientiStampa.Where(x => x.DescrizioneOrdinamento == cliente.DescrizioneOrdinamento).Sum(z => z.TotaleCanone);
                if (sommacliente == 0) continue;
                intanzi = cliente.DescrizioneOrdinamento;
                intestazione =string.Empty ;
                // The first row of the group in sorted order decides which registry record is read
                // and which LicenzaUso is written.
                GestioneAnagrafica.Model.Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(cliente.IdAnagrafica);
                intestazione = intestazione + anagrafica.RagionprineVane + ";";
                intestazione = intestazione + cliente.LicenzaUso.ToString() + ";";
                intestazione = intestazione + anagrafica.PartitaIva + ";";
                intestazione = intestazione + anagrafica.SitoInternet + ";";
                intestazione = intestazione + ";";
				// The semicolon is also the field separator, so a field holding several addresses
				// would shift every later column. In that case only the first address is kept.
				if(!string.IsNullOrEmpty(anagrafica.IndirizzoEmail) && anagrafica.IndirizzoEmail.Contains(";"))
				{
					string[] mails = anagrafica.IndirizzoEmail.Split(';');
					intestazione = intestazione + mails[0] + ";";
				}
				else
				{
					intestazione = intestazione + anagrafica.IndirizzoEmail + ";";

				}

				intestazione = intestazione + "ZENRELOR;";
                intestazione = intestazione + ";";
                intestazione = intestazione + anagrafica.NumeroTelefono1 + ";";
                intestazione = intestazione + anagrafica.IndirizzoEmailPEC + ";";
                intestazione = intestazione + ";";
                intestazione = intestazione + ";";
                intestazione = intestazione + "0;"; //Blocca Email Automatiche
                intestazione = intestazione + ";";//Coordinate Bancarie
                intestazione = intestazione + "Cliente;";//Tipo
                intestazione = intestazione + anagrafica.FECodiceUfficioPA + ";";//SDI
                intestazione = intestazione + "0;";//Fatturato
                intestazione = intestazione + ";";//Codice Esterno
                intestazione = intestazione + "0;";//Dipendenti
                intestazione = intestazione + ";";//assegnato a
                intestazione = intestazione + ";";//Periodo Creazione
                intestazione = intestazione + ";";//Periodo Modifica
                intestazione = intestazione + ";";//Codice RIUM
                intestazione = intestazione + ";";//Creato da
                intestazione = intestazione + ";";//CCNL
                intestazione = intestazione + ";";//Priorità Assistenza
                intestazione = intestazione + ";";//LinkedIn
                intestazione = intestazione + ";";//Facebook
                intestazione = intestazione + ";";//Descrizione ATECO
                intestazione = intestazione + ";";//Codice ATECO
                intestazione = intestazione + ";";//IBAN
                intestazione = intestazione + anagrafica.CodiceFiscale + ";";//Codice Fiscale
                intestazione = intestazione + "0;";//PrezzoGiornata
                intestazione = intestazione + "ZENRELOR Informatica srl;"; //Centro di fatturaizone
                string  tipologia = "Azienda";
                // Tipologia checks every row of the group. A GAEHOTEL article makes it HOTEL,
                // otherwise a GAEPAG article makes it PAGHE, otherwise it stays Azienda. HOTEL
                // wins when both articles appear.
                if (ListaClientiStampa.FirstOrDefault(x=> x.DescrizioneOrdinamento == cliente.DescrizioneOrdinamento && x.CodiceArticolo == "GAEHOTEL") != null) tipologia = "HOTEL";
                else if (ListaClientiStampa.FirstOrDefault(x => x.DescrizioneOrdinamento == cliente.DescrizioneOrdinamento && x.CodiceArticolo == "GAEPAG") != null) tipologia = "PAGHE";
                intestazione = intestazione + tipologia + ";"; //Tipologia
                intestazione = intestazione + ";";  //Software
                intestazione = intestazione + ";";  //Consulente NO CP
                intestazione = intestazione + anagrafica.IndirizzoLegaleCompleto + ";"; //Indirizzo (Fatturazione)
                 intestazione = intestazione + ";";  //Indirizzo spedizione
                intestazione = intestazione + anagrafica.LocalitaLegale + ";";  //Città fatturazione
                intestazione = intestazione + ";";  //Città spadizione

                // The province column comes from the municipality found by CodiceCatastale. First
                // throws if ComuneLegale is set but absent from ListaComuni, which stops the
                // export at that client.
                if (!string.IsNullOrEmpty(anagrafica.ComuneLegale))
                {
                    GestioneAnagrafica.Model.Comuni comune= GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x=> x.CodiceCatastale == anagrafica.ComuneLegale);
                    intestazione = intestazione + comune.CodiceAuto + ";"; //Provincia fatturazione
                }
                                else
                    intestazione = intestazione + ";";  //Provincia fatturazione
                intestazione = intestazione + ";";  //Provincia spedizione
                intestazione = intestazione + anagrafica.CapLegale + ";";  //CAP fatturazione
                intestazione = intestazione + ";";  //CAP spedizione
                intestazione = intestazione + ";";  //Stato Fatturazione
                intestazione = intestazione + ";";  //Stato spedizione
                intestazione = intestazione + ";";  //Descrizione Attività
                intestazione = intestazione + ";";  //Categoria Merceologica
                intestazione = intestazione + ";";  //Categoria merceologica interna
                intestazione = intestazione + ";";  //Settore Merceologico
                intestazione = intestazione + ";";  //Tipo Produzione
                intestazione = intestazione + ";";  //Descrizione
                intestazione = intestazione + ";";  //Informazioni utili sul cliente
                intestazione = intestazione + ";";  //Firmatario privacy
                intestazione = intestazione + ";";  //1 Contatto in copia
                intestazione = intestazione + ";";  //2 Contatto in copia
                intestazione = intestazione + ";";  //3 Contatto in copia
                intestazione = intestazione + ";";  //4 Contatto in copia
                intestazione = intestazione + ";";  //5 Contatto in copia
                intestazione = intestazione + ";";  //Stato invio Privacy
                intestazione = intestazione + ";";  //Riceve NewsLetter

                intestazione = intestazione ?? "";
                file1.WriteLine(intestazione);
            }

            file1.Flush(); // never forget flushing
            file1.Close();
            MessageBox.Show("Fine Rivalutazione");
        }

        /// <summary>
        /// For each FE client, one row is produced per FE record of that registry entry and per
        /// year record of that FE. A client with two FE records of three years each yields six
        /// rows. Records flagged swEscludiContatore and year records flagged swSoloXml are skipped,
        /// and a null flag counts as not set.
        /// </summary>
        internal void ExportaSiges()
        {
            // This list is used only to check whether the registry VAT number also appears as the
            // CodiceFiscale of a customer or supplier record, in the linked-party branch below.
            ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> lista = LibreriaContabilita.DataAccess.ArchiviProvider.GetClientiFornitori(0);
            WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
            ObservableCollection<LibreriaWS.WSAttivazioni.FE> listafe = new ObservableCollection<LibreriaWS.WSAttivazioni.FE>(ws.GetListaFE());
            ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno> listafeanno = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(ws.GetListaFEAnnoEI());
            ObservableCollection<StampaFE> listaFE = provider.GetClientiFE(this);
            ObservableCollection<StampaSiges> listaSiges = new ObservableCollection<StampaSiges>();
            foreach (StampaFE item in listaFE)
            {

                foreach (var fe in listafe.Where(x => x.IdAnagrafica == item.IdAnagrafica))
                {
                    if (fe.swEscludiContatore == true) continue;
                    foreach (var fe1 in listafeanno.Where(x => x.IdFE == fe.Id))
                    {
                        if (fe1.swSoloXml == true) continue;
                        StampaSiges stampafe = new StampaSiges();
                        // The registry record is read again for every year row, so the
                        // reassignment in the linked branch below affects that one row only.
                        GestioneAnagrafica.Model.Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);
                        stampafe.RagionprineVane = anagrafica.RagionprineVane;
                        stampafe.Indirizzo = anagrafica.IndirizzoLegaleCompleto;
                        stampafe.PartitaIVA = anagrafica.PartitaIva;
                        stampafe.CodiceFiscale = anagrafica.CodiceFiscale;
                        // Unlike ExportaCP, the locality here is DescrizioneComuneLegale rather
                        // than LocalitaLegale.
                        stampafe.Localita = anagrafica.DescrizioneComuneLegale;
                        stampafe.Cap = anagrafica.CapLegale;
                        // The province resolves in two steps: municipality by CodiceCatastale,
                        // then province by the municipality's Codice297. When ComuneLegale is
                        // empty, provincia keeps its default.
                        if (!string.IsNullOrEmpty(anagrafica.ComuneLegale))
                        {
                            GestioneAnagrafica.Model.Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == anagrafica.ComuneLegale);
                            // Like the lookup above it, this throws if the municipality or bridator
                            // province code is missing from the cached lists.
                            GestioneAnagrafica.Model.Province provincia= GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaProvince.First(x => x.Codice == comune.Codice297);
                            stampafe.provincia= provincia.CodiceAuto;
                        }
                        stampafe.swSoloAttive = "N";
                        // swSoloAttive is S only when the year record has swSoloInvio true, and N
                        // otherwise, including when it is null.
                        if(fe1.swSoloInvio == true)    stampafe.swSoloAttive = "S";
                        stampafe.Nrdocumenti = fe1.NumeroDocumenti;
                        stampafe.Email = anagrafica.IndirizzoEmail;
                        stampafe.Pec = anagrafica.IndirizzoEmailPEC;
                        stampafe.Telefono = anagrafica.NumeroTelefono1;
                        // When the FE record's Utente differs from the registry VAT number (both
                        // trimmed), the row describes that other party. Utente goes to
                        // PartitaIVACollegata and fe.Descrizione becomes the name, while address,
                        // tax code, email and phone are blanked; PartitaIVA and PEC stay the
                        // registry ones. A registry entry with no VAT number never takes this
                        // branch.
                        if (!string.IsNullOrEmpty(anagrafica.PartitaIva) && fe.Utente.Trim() != anagrafica.PartitaIva.Trim())
                        {
                            stampafe.PartitaIVACollegata = fe.Utente;
                            stampafe.RagionprineVane = fe.Descrizione;
                            stampafe.Indirizzo = string.Empty;
                            stampafe.CodiceFiscale = string.Empty;
                            stampafe.Localita = string.Empty;
                            stampafe.Cap = string.Empty;
                            stampafe.provincia = string.Empty;
                            stampafe.swSoloAttive = "N";
                            if (fe1.swSoloInvio == true) stampafe.swSoloAttive = "S";
                            stampafe.Nrdocumenti = fe1.NumeroDocumenti;
                            stampafe.Email = string.Empty;
                            stampafe.Pec = anagrafica.IndirizzoEmailPEC;
                            stampafe.Telefono = string.Empty;
                            // If a customer or supplier record has the registry VAT number as its
                            // CodiceFiscale, the row is refilled from that record's registry data.
                            // PartitaIVACollegata then takes the original registry VAT number,
                            // copied before PartitaIVA is overwritten, and fe.Utente and
                            // fe.Descrizione no longer appear in the row.
                            var ei = lista.FirstOrDefault(x => x.CodiceFiscale == anagrafica.PartitaIva);
                            if (ei != null)
                            {
                                stampafe.PartitaIVACollegata = stampafe.PartitaIVA;
                                anagrafica = GestioneAnagraficaProvider.GetAnagrafica(ei.IdAnagrafica);
                                stampafe.RagionprineVane = anagrafica.RagionprineVane;
                                stampafe.Indirizzo = anagrafica.IndirizzoLegaleCompleto;
                                stampafe.PartitaIVA = anagrafica.PartitaIva;
                                stampafe.CodiceFiscale = anagrafica.CodiceFiscale;
                                stampafe.Localita = anagrafica.DescrizioneComuneLegale;
                                stampafe.Cap = anagrafica.CapLegale;
                                if (!string.IsNullOrEmpty(anagrafica.ComuneLegale))
                                {
                                    GestioneAnagrafica.Model.Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == anagrafica.ComuneLegale);
                                    GestioneAnagrafica.Model.Province provincia = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaProvince.First(x => x.Codice == comune.Codice297);
                                    stampafe.provincia = provincia.CodiceAuto;
                                }
                                stampafe.Nrdocumenti = fe1.NumeroDocumenti;
                                stampafe.Email = anagrafica.IndirizzoEmail;
                                stampafe.Pec = anagrafica.IndirizzoEmailPEC;
                                stampafe.Telefono = anagrafica.NumeroTelefono1;
                            }
                        }
                        listaSiges.Add(stampafe);
                    }
                }
            }
            FunzioniExcel.CsvSerializer.Serialize(@"C:\Users\utente\Desktop\EasyInvoice\clientife.xlsx", listaSiges, true);
            MessageBox.Show("Fine siges");
        }

        /// <summary>
        /// Returns without a report when EsercizioFE is zero. Otherwise it recomputes
        /// ListaClientiStampa for that year, sorts it by LicenzaUso and passes the year to the
        /// report as the Esercizio parameter.
        /// </summary>
        internal void StampaClientiFatturato()
        {
            if(EsercizioFE == 0) return;
            CalcoloFatturato();
            
            ListaClientiStampa = new ObservableCollection<Stampa>(ListaClientiStampa.OrderBy(x => x.LicenzaUso));
            Main.ParametriReport par2 = new Main.ParametriReport();
            par2.Nome = "Esercizio";
            par2.Valore = EsercizioFE.ToString();
            List<Main.ParametriReport> listparam = new List<Main.ParametriReport>();
            listparam.Add(par2);
            Main.ElsatixRepo d = new Main.ElsatixRepo("ClientiInterno", ListaClientiStampa, "ClientiInternoFatturato.rdlc", listparam);
            d.Show();
        }
        /// <summary>
        /// Same flow as StampaClientiFatturato, but sorted by CodiceArticolo and shown with the
        /// per-product layout, so the appended FE rows (CodiceArticolo "FE") sit together.
        /// </summary>
        internal void StampaClientiFatturatoProdotto()
        {
            if (EsercizioFE == 0) return;
            CalcoloFatturato();

            ListaClientiStampa = new ObservableCollection<Stampa>(ListaClientiStampa.OrderBy(x => x.CodiceArticolo));
            Main.ParametriReport par2 = new Main.ParametriReport();
            par2.Nome = "Esercizio";
            par2.Valore = EsercizioFE.ToString();
            List<Main.ParametriReport> listparam = new List<Main.ParametriReport>();
            listparam.Add(par2);
            Main.ElsatixRepo d = new Main.ElsatixRepo("ClientiInterno", ListaClientiStampa, "ClientiInternoFatturatoProdotto.rdlc", listparam);
            d.Show();
        }
        /// <summary>
        /// Replaces ListaClientiStampa with the provider's revenue rows for EsercizioFE. It then
        /// appends one row per FE year record of that year with a nonzero amount, and each appended
        /// row carries only LicenzaUso, CodiceArticolo "FE" and ImportoFE. Both reports call it
        /// first, so each report reflects a fresh load.
        /// </summary>
        private void CalcoloFatturato()
        {
            ListaClientiStampa = provider.FatturatoClienti(EsercizioFE);
            LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient ws = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();

            ObservableCollection<LibreriaWS.WSAttivazioni.FE> listafe = new ObservableCollection<LibreriaWS.WSAttivazioni.FE>(ws.GetListaFE());
            ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno> listafeanno = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(ws.GetListaFEAnnoEI());
            foreach (var fe in listafe)
            {
                // A null swEscludiContatore counts as not excluded, the same rule ExportaSiges
                // applies.
                if (fe.swEscludiContatore == false || fe.swEscludiContatore == null)
                {
                    foreach (var fe1 in listafeanno.Where(x => x.IdFE == fe.Id && x.Esercizio == this.EsercizioFE))
                    {
                        // Null and zero amounts both skip, so a year record with no amount adds no
                        // row.
                        if (!(Libreria.FunzioniNumeriche.IsNullOrZero(fe1.ImportoFatturaZENRELOR)))
                        {
                            Stampa stampafe = new Stampa();
                            stampafe.LicenzaUso = (short)fe.LicenzaUso;
                            stampafe.CodiceArticolo = "FE";
                            stampafe.ImportoFE = Libreria.FunzioniNumeriche.ToDecimal(fe1.ImportoFatturaZENRELOR);
                            ListaClientiStampa.Add(stampafe);
                        }
                    }
                }

            }
            // When at least one product is selected, rows whose IdArticolo matches a selected
            // product's Id are flagged, and the list is cut to flagged rows. The appended FE rows
            // set neither IdArticolo nor swSelezione, so they remain only if their default values
            // pass that test. With no selection, the list is left whole.
            if (ListaProdottiCombo.Count(x => x.IsSelected == true) != 0)
            {
                foreach (var item in ListaProdottiCombo.Where(x => x.IsSelected == true))
                {
                    int idarticolo = item.Id;
                    foreach (var item1 in ListaClientiStampa.Where(x => x.IdArticolo == idarticolo))
                    {
                        item1.swSelezione = true;
                    }
                }
                ListaClientiStampa = new ObservableCollection<Stampa>(ListaClientiStampa.Where(x => x.swSelezione == true));
            }
        }
        /// <summary>
        /// Saves ItemCorrente together with the NuovoItem flag, then clears the flag so later saves
        /// of the same item are sent with false.
        /// </summary>
        internal void SalvaCliente()
        {
            provider.Aggiorna(ItemCorrente, NuovoItem);
            NuovoItem = false;
        }
        /// <summary>
        /// A code already on the client is refused. Code 1000 is accepted only on a client with no
        /// contracts, and any other code is refused while 1000 is present, so 1000 never sits
        /// beside other codes. Each refusal shows a message and changes nothing.
        /// </summary>
        internal void AggiungiContratto(int contratto)
        {
            Ctrpaghe item = ItemCorrente.ListaCtrpaghe.FirstOrDefault(x => x.Codice == contratto);
            if (item != null)
            {
                MessageBox.Show("Contratto già presente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            if (contratto == 1000) //libreria
            {
                if (ItemCorrente.ListaCtrpaghe.Count != 0)
                {
                    MessageBox.Show("Presenza di altri contratti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
            }
            else
            {
                Ctrpaghe item2 = ItemCorrente.ListaCtrpaghe.FirstOrDefault(x => x.Codice == 1000);
                if (item2 != null)
                {
                    MessageBox.Show("Presenza di libreria completa", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
            }
            item = new Ctrpaghe();
            item.Codice = contratto;
            // ListaContratti stores bridator codes as strings. First throws on an unknown code, and
            // since this happens before the provider call, nothing is saved in that case.
            item.Descrizione = ListaContratti.First(x => x.Codice == contratto.ToString()).Descrizione;
            // The local list changes only after the provider reports success, keeping ItemCorrente
            // in step with the store. On false, the method returns without a message.
            if (!provider.AggiungiContratto(ItemCorrente.Id, contratto)) return;
            ItemCorrente.ListaCtrpaghe.Add(item);
        }
        /// <summary>
        /// Refuses with a message when the code is not on the client. As with adding, the local
        /// item is removed only after the provider call returns true.
        /// </summary>
        internal void EliminaContratto(int contratto)
        {
            Ctrpaghe item = ItemCorrente.ListaCtrpaghe.FirstOrDefault(x => x.Codice == contratto);
            if (item == null)
            {
                MessageBox.Show("Contratto non presente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            if (!provider.EliminaContratto(ItemCorrente.Id, contratto)) return;
            ItemCorrente.ListaCtrpaghe.Remove(item);
        }
        /// <summary>
        /// Returns the last entry, in list order, whose Decorrenza date is today or earlier, or
        /// null when the list is empty or every entry starts in the future. This is the most recent
        /// one only if ListaProdottiCanoni is in ascending Decorrenza order. Example: entries
        /// starting last year, this month and next year, in that order, return this month's.
        /// </summary>
        internal Prodotticanoni GetCanoneCorrente()
        {
         return ListaProdottiCanoni.Where(d => d.Decorrenza.Date <= DateTime.Today.Date).LastOrDefault();
        }
        /// <summary>
        /// Reloads ListaClientiModuli from the provider on each call and opens the modules report
        /// on it, without report parameters.
        /// </summary>
        internal void StampaModuli()
        {
            ListaClientiModuli = provider.GetClientiModuli(this);

            Main.ElsatixRepo d = new Main.ElsatixRepo("ClientiInterno", ListaClientiModuli, "ClientiInternoModuli.rdlc");
            d.Show();
        }
    }
}
