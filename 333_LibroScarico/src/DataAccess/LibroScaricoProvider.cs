/*
 * Builds meal and presence reports for one structure from calculation rows, and loads lookup lists
 * from the database. The rows sit in daticamerecalcolo and datisalecalcolo. The report methods
 * read those properties rather than recomputing, so CalcolaDati is called before them, as
 * GetDatiEsterni does. GetDatiGiornalieri merges rows into one line per room, booking, package or
 * agency. GetDatiSettimanali spreads rows into per-day columns set by reflection, GetDatiMensili
 * totals them per date and GetColazioni lists breakfasts. Each lookup loader opens its own
 * LibreriaDBContext and copies entity rows into model objects before the context is disposed.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

using System.Text;
using System.Collections.ObjectModel;
using Libreria;
using Libreria.Model;
using LibroScarico.Model;
using System.Windows;
using Libreria.DataContext;
using System.Reflection;
using Libreria.GestioneTabelle;
using GestioneAnagrafica.ConnessioneRemoting;

namespace LibroScarico.DataAccess
{
    public partial class LibroScaricoProvider
    {
        /// <summary>
        /// Read directly by GetDatiGiornalieri, GetDatiSettimanali, GetDatiMensili and
        /// GetColazioni, each enumerating it, so while it is null those methods throw.
        /// </summary>
        public ObservableCollection<DatoGiornaliero> daticamerecalcolo { get; set; }
        /// <summary>
        /// Resource (sala) rows: GetDatiGiornalieri hands them back unmerged and GetDatiSettimanali
        /// spreads them into day columns.
        /// </summary>
        public ObservableCollection<DatoGiornalieroSala> datisalecalcolo { get; set; }
        /// <summary>
        /// Reference date for GetDatiGiornalieri: with arrivals highlighted, rows arriving on or
        /// after it get a line of their own.
        /// </summary>
        public DateTime dataCalcolo { get; set; }

        public LibroScaricoProvider()
        {
            
        }

        /// <summary>
        /// Copies every strutturericettive row into a new Strutturericettive through
        /// CopiaProprieta; the enumeration runs inside the using block, so the context is still
        /// open while rows are read.
        /// </summary>
        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<Strutturericettive> lista = new ObservableCollection<Strutturericettive>();
            using (LibreriaDBContext lct = new LibreriaDBContext())
            {
                foreach (strutturericettive x in lct.strutturericettive)
                {
                    Strutturericettive obj = new Strutturericettive();
                    Libreria.GestioneDB.CopiaProprieta(x, obj);
                    lista.Add(obj);
                }
            }
            return lista;
        }

        /// <summary>
        /// Lists clifor rows whose htlTipoCliente is set, joined to anagrafica on IdAnagrafica to
        /// take RagionprineVane as the description; the Id is the clifor one, not the anagrafica
        /// one.
        /// </summary>
        internal ObservableCollection<Tabelle> GetAgenzie()
        {
            ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle> ();
            using (LibreriaDBContext lct = new LibreriaDBContext())
            {                
                // ToList runs the query here, before the context is disposed; the empty collection
                // created above is simply replaced.
                lista = new ObservableCollection<Tabelle>(lct.clifor.Join(lct.anagrafica, agenzia => agenzia.IdAnagrafica, anagrafe => anagrafe.Id, (agenzia, anagrafe) => new { agenzia, anagrafe }).Where(p => p.agenzia.htlTipoCliente != null)
                    .Select(x => new Tabelle { Id = x.agenzia.Id, Descrizione = x.anagrafe.RagionprineVane }).ToList());
                
                return lista;
            }
        }

        /// <summary>
        /// Computes one day's figures with every exclusion switch off and no agency or market
        /// filter, merges the rows with no grouping, and writes the summed presences and meals into
        /// the ref arguments, overwriting whatever they held.
        /// </summary>
        public void GetDatiEsterni(int idstruttura,DateTime data,ref int presenti,ref int colazioni,ref int pranzi, ref int cene)
        {
            bool swescludipartiti = false;
            bool swescludiprivati = false;
            bool swsottraiminori = false;
            bool swescludinopasti = false;
            bool swsottraiinfanti = false;
            bool swsottraipasticonsumati = false;

            DatoGiornaliero item = new DatoGiornaliero();
            ObservableCollection<DatoGiornaliero> _daticamere = new ObservableCollection<DatoGiornaliero>();
            ObservableCollection<DatoGiornalieroSala> _datisale = new ObservableCollection<DatoGiornalieroSala>();

            // GetDatiGiornalieri reads daticamerecalcolo and datisalecalcolo instead of taking the
            // date, so this call has to come first.
            CalcolaDati("G",idstruttura, null, data, swescludiprivati, swescludipartiti,swsottraiminori,swescludinopasti,swsottraiinfanti,swsottraipasticonsumati, null);
            GetDatiGiornalieri(out _daticamere, out _datisale, false, false, false, false, false);
            
            // Summed after merging, so negative meal counts were already clamped per merged line;
            // one room with Dinner 2 then -3 contributes 0, not -1.
            presenti = _daticamere.Sum(x => x.Presenti);
            colazioni = _daticamere.Sum(x => x.Breakfast);
            pranzi = _daticamere.Sum(x => x.Lunch);
            cene = _daticamere.Sum(x => x.Dinner);
               

        }

        /// <summary>
        /// Shorter overload: forwards with the arrival-highlight switch and the trailing flag both
        /// false.
        /// </summary>
        public void CalcolaDati(string tipocalcolo, int idstruttura, Tabelle agenzia,DateTime DataFiltro, bool swescludipartiti, bool swescludiprivati, bool swsottraiminori, bool swescludinopasti, bool swsottraiinfanti, bool swsottraipasticonsumati,ObservableCollection<Canali> listamercatistampa)
        {

            CalcolaDati(tipocalcolo, idstruttura, agenzia, DataFiltro, swescludipartiti, swescludiprivati, swsottraiminori, swescludinopasti, swsottraiinfanti, swsottraipasticonsumati, false, listamercatistampa,false);
        }
        public void CalcolaDati(string tipocalcolo, int idstruttura, Tabelle agenzia, DateTime DataFiltro, bool swescludipartiti, bool swescludiprivati, bool swsottraiminori, bool swescludinopasti, bool swsottraiinfanti, bool swsottraipasticonsumati, bool swevidenziaarrivi, ObservableCollection<Canali> listamercatistampa)
        {

            // The swevidenziaarrivi argument received here is not passed on; false is passed in
            // bridator place.
            CalcolaDati(tipocalcolo, idstruttura, agenzia, DataFiltro, swescludipartiti, swescludiprivati, swsottraiminori, swescludinopasti, swsottraiinfanti, swsottraipasticonsumati, false, listamercatistampa,false);
        }
        /// <summary>
        /// Same as the fuller overload with arrivals not highlighted, so the arrival date never
        /// splits lines.
        /// </summary>
        public void GetDatiGiornalieri(out ObservableCollection<DatoGiornaliero> daticamere, out ObservableCollection<DatoGiornalieroSala> datisale, bool swunifica, bool swraggruppaagenzie, bool swraggruppatui, bool swseparagruppi)
        {

            GetDatiGiornalieri(out daticamere, out datisale, swunifica, swraggruppaagenzie, swraggruppatui, swseparagruppi, false);
        }

        /// <summary>
        /// Each calculation row is matched to an existing output line by a key chosen from the
        /// switches. A new line is created when none matches, and the counts are then added.
        /// Matching is a linear FirstOrDefault over the output, so descriptive fields depend on
        /// input order.
        /// </summary>
        public void GetDatiGiornalieri(out ObservableCollection<DatoGiornaliero> daticamere, out ObservableCollection<DatoGiornalieroSala> datisale, bool swunifica, bool swraggruppaagenzie, bool swraggruppatui, bool swseparagruppi,bool swevidenziaarrivi)
        {   
            daticamere = new ObservableCollection<DatoGiornaliero>();
            // A new collection over datisalecalcolo's elements, so adding or removing in the
            // result leaves datisalecalcolo as it is; sale rows are not merged.
            datisale =new ObservableCollection<DatoGiornalieroSala>(datisalecalcolo);

            // Event rows with nobody present are dropped; rows without Eventi always pass.
            foreach (DatoGiornaliero item in daticamerecalcolo.Where(x=> !x.Eventi.HasValue || x.Presenti != 0)) //Separo le sale (eventi)
            {

                bool swgruppoeff = item.swGruppoEffettivo;

                // After these two checks swgruppoeff is false when groups are kept separate, and
                // the row's own group flag otherwise.
                if(swseparagruppi)
                    swgruppoeff = false;
                if (!swseparagruppi)
                    swgruppoeff = item.swGruppoEffettivo ;
                string cameratmp = item.Camera;
                // Rows handled by charge points are never folded as a group, so they keep their
                // room.
                if (item.swGestionePuntiAddebito)
                {
                    swgruppoeff = false;
                }
                // An effective group loses bridator room number, so all of bridator rooms fall into one row
                // keyed by booking (and by arrival when arrivals are highlighted).
                if (swgruppoeff) cameratmp = string.Empty;
                DatoGiornaliero datocamera = null;
                // swgruppoeff is already false whenever swseparagruppi is set, so this branch is
                // taken exactly for effective groups.
                if (swgruppoeff && !swseparagruppi)
                {
                    if (!swevidenziaarrivi)
                        datocamera = daticamere.FirstOrDefault(x => x.IdPrenotazione == item.IdPrenotazione);
                    else
                        datocamera = daticamere.FirstOrDefault(x => x.IdPrenotazione == item.IdPrenotazione&& x.DataArrivo == item.DataArrivo);

                }
                else if (swunifica && !string.IsNullOrWhiteSpace(item.PackageNumber))
                    datocamera = daticamere.FirstOrDefault(x => x.PackageNumber == item.PackageNumber);
                else if ((swraggruppaagenzie || (swraggruppatui && item.IdAgenzia == 1114)))//Raggruppa Tui!
                    datocamera = daticamere.FirstOrDefault(x => x.IdAgenzia == item.IdAgenzia);
                else
                {
                    // Default key is booking plus room. With arrivals highlighted, rows arriving
                    // on or after dataCalcolo also match on DataArrivo, so a new arrival in a room
                    // gets a line apart from earlier stays.
                    if (!swevidenziaarrivi || item.DataArrivo < dataCalcolo)
                        datocamera = daticamere.FirstOrDefault(x => x.IdPrenotazione == item.IdPrenotazione & x.Camera == cameratmp);
                    else
                        datocamera = daticamere.FirstOrDefault(x => x.IdPrenotazione == item.IdPrenotazione & x.Camera == cameratmp&&x.DataArrivo==item.DataArrivo);
                }


                // Descriptive fields come from the first row that creates the key; later rows only
                // add their counts.
                if (datocamera == null)
                {
                    datocamera = new DatoGiornaliero();
                    datocamera.IdPrenotazione = item.IdPrenotazione;
                    datocamera.PackageNumber = item.PackageNumber;
                    datocamera.Ospiti = item.Ospiti;
                    datocamera.Ospite = item.Ospite;
                    // Tests item.swGruppoEffettivo rather than swgruppoeff, so a charge-point
                    // group row keeps its room yet still shows the group description.
                    if (string.IsNullOrEmpty(datocamera.Ospite)||(item.swGruppoEffettivo&&!swseparagruppi)) datocamera.Ospite = item.Descrizione;//Se ospite vuoto o gruppo metto descrizione
                    datocamera.IdAgenzia = item.IdAgenzia;
                    datocamera.Camera = cameratmp;
                    datocamera.Ordine = item.Ordine;
                    // The package label replaces the guest name only for non-group rows merged by
                    // package.
                    if (!item.swGruppoEffettivo & (swunifica && !string.IsNullOrWhiteSpace(item.PackageNumber)))//Usata solo per calcolo
                        datocamera.Ospite = "Package " + item.PackageNumber;
                    if (swraggruppaagenzie)
                        datocamera.Ospite = datocamera.Agenzia;
                    
                    datocamera.Arrangiamento = item.Arrangiamento;
                    datocamera.Agenzia = item.Agenzia;
                    datocamera.Progressivo = item.Progressivo;
                    datocamera.DataArrivo = item.DataArrivo;
                    datocamera.Arrivo = item.Arrivo;
                    datocamera.OraArrivo = item.OraArrivo;
                    datocamera.Partenza = item.Partenza;
                    daticamere.Add(datocamera);

                    // Notes and tables come only from the creating row. Note += also works when
                    // Note is null, leaving just the appended text.
                    datocamera.Note = item.Note;
                    datocamera.Tavoli = item.Tavoli;
                    if (!string.IsNullOrEmpty(item.Tavoli)) 
                    {
                        if (!string.IsNullOrEmpty(datocamera.Note))
                            datocamera.Note += Environment.NewLine;
                        datocamera.Note += "Tavoli: " + item.Tavoli;
                    }        
                }

                datocamera.Presenti += item.Presenti;
                // Child counts are nullable and adding to null stays null, so a null total becomes
                // 0 before a non-zero value is added: null plus 2 infants gives 2, while two null
                // inputs stay null.
                if (!item.Infanti.IsNullOrZero() && datocamera.Infanti.IsNullOrZero()) datocamera.Infanti = 0;
                datocamera.Infanti += item.Infanti;
                if (!item.Bambini.IsNullOrZero() && datocamera.Bambini.IsNullOrZero()) datocamera.Bambini = 0;
                datocamera.Bambini += item.Bambini;
                if (!item.Ragazzi.IsNullOrZero() && datocamera.Ragazzi.IsNullOrZero()) datocamera.Ragazzi = 0;
                datocamera.Ragazzi += item.Ragazzi;
               
                datocamera.Breakfast += item.Breakfast;
                datocamera.Lunch += item.Lunch;
                datocamera.LunchCestino += item.LunchCestino;
                datocamera.Dinner += item.Dinner;
                // Clamping happens after each addition, so row order matters: Breakfast 1, then
                // -3, then 2 ends at 2, whereas a plain sum would give 0.
                if (datocamera.Breakfast < 0) datocamera.Breakfast = 0;
                if (datocamera.Lunch < 0) datocamera.Lunch = 0;
                if (datocamera.Dinner < 0) datocamera.Dinner = 0;
            }
        }
        

        /// <summary>
        /// Builds a week grid. Each calculation row gets a grouping type that picks its line, and
        /// each meal count is added into a column named after the row's day offset from DataFiltro.
        /// Sale rows are laid out the same way, one line per resource and booking.
        /// </summary>
        internal void GetDatiSettimanali(DateTime DataFiltro, out ObservableCollection<DatoSettimanale> daticamere, out ObservableCollection<DatoSettimanaleSala> datisale, bool swdettaglioindividuali, bool swraggruppaagenzie, bool swunifica, bool swraggruppatui,bool swnoteindividuali)
        {
            daticamere = new ObservableCollection<DatoSettimanale>();
            datisale = new ObservableCollection<DatoSettimanaleSala>();

            foreach (DatoGiornaliero item in daticamerecalcolo) 
            {
                
                // Types: 0 plain booking, 1 booking on its own line, 2 package, 3 agency.
                int tiporaggruppamento = 0;
                if (item.swGruppoEffettivo) tiporaggruppamento = 1;
                if (swunifica && !string.IsNullOrEmpty(item.PackageNumber) && !(item.swGruppoEffettivo)) tiporaggruppamento = 2;
                if (swraggruppaagenzie && item.IdAgenzia != null) tiporaggruppamento = 3;
                if (swraggruppatui && item.IdAgenzia == 1114) tiporaggruppamento = 3;//Raggruppo Tui
                // Grouping checks run in order and the later ones win. Agency grouping (3)
                // overrides package (2), and package overrides group (1). With individual detail
                // on, a plain booking is treated as bridator own group.
                if (tiporaggruppamento == 0 && swdettaglioindividuali) tiporaggruppamento = 1; 
                
                int idprenotazione=item.IdPrenotazione;
                // Plain bookings without individual detail share id -1, so they all merge into a
                // single line.
                if (tiporaggruppamento == 0 && !swdettaglioindividuali) idprenotazione = -1;
                DatoSettimanale item1 = null;
                if(tiporaggruppamento==0 || tiporaggruppamento==1 ) 
                    item1 = daticamere.FirstOrDefault(x => x.IdPrenotazione == idprenotazione );
                else if (tiporaggruppamento == 2) 
                    item1 = daticamere.FirstOrDefault(x => x.PackageNumber == item.PackageNumber );
                else 
                    item1 = daticamere.FirstOrDefault(x => x.IdAgenzia == item.IdAgenzia );
                if (item1 == null)
                {
                    item1 = new DatoSettimanale();
                    item1.IdPrenotazione = idprenotazione;
                    item1.PackageNumber = item.PackageNumber;
                    item1.Descrizione = item.Descrizione;
                    // The room prefix goes only on single-booking lines when detail is requested.
                    if (swdettaglioindividuali && tiporaggruppamento == 1 && !string.IsNullOrEmpty(item.Camera))
                        item1.Descrizione = "Camera " + item.Camera+ " "+item1.Descrizione;
                    if (swraggruppaagenzie) item1.Descrizione = item.Agenzia;
                    // Checked after the agency label, so a non-group package row is labelled by
                    // package even when agencies are grouped.
                    if (!item.swGruppoEffettivo & (swunifica && !string.IsNullOrWhiteSpace(item.PackageNumber)))
                        item1.Descrizione = "Package " + item.PackageNumber;
                    item1.IdAgenzia = item.IdAgenzia;
                    item1.Camera = item.Camera;
                    // Only the shared -1 row loses bridator description to "INDIVIDUALI". Any note is
                    // appended after that.
                    if(idprenotazione!=-1)
                        item1.Progressivo = item.Progressivo;
                    else
                    item1.Descrizione = "INDIVIDUALI";
                    if(!string.IsNullOrWhiteSpace(item.Note))
                    {
                        if (idprenotazione == -1 & swdettaglioindividuali)
                        {
                            item1.Descrizione += Environment.NewLine + "Camera " + item.Camera + " " + item.Note;
                        }
                        else
                            item1.Descrizione += Environment.NewLine + item.Note;
                    }
                    daticamere.Add(item1);
                }
                else
                {
                    // Later rows' notes are appended only on request, and not on single-booking
                    // lines, which took their note at creation. Contains stops the same
                    // progressive, room and note text from being added twice.
                    if (swnoteindividuali && !string.IsNullOrWhiteSpace(item.Note)&&!(tiporaggruppamento==1))
                    {
                        string noteind = "Prg. " + item.Progressivo.ToString() + " Camera " + item.Camera + " " + item.Note;
                        if (!item1.Descrizione.Contains(noteind))
                            item1.Descrizione += Environment.NewLine + noteind;
                    }
                }
                // The day offset picks the column: a row dated 3 days after DataFiltro fills
                // Breakfast3, Lunch3, Dinner3 and LunchCestino3. TimeSpan.Days drops any partial
                // day.
                int giornoi = item.Giorno.Subtract(DataFiltro).Days;
                aggiungiBreakfast(item1, giornoi, item.Breakfast);
                aggiungiLunch(item1, giornoi, item.Lunch);
                aggiungiDinner(item1, giornoi, item.Dinner);
                aggiungiLunchCestino(item1, giornoi, item.LunchCestino);
            }

            // Lines whose TotalePasti is zero are removed only when individual detail is on.
            if (swdettaglioindividuali)//Tolgo righe a zero
                daticamere = new ObservableCollection<DatoSettimanale>(daticamere.Where(x => x.TotalePasti != 0));

            // Rebuilt as a new sorted collection, since ObservableCollection has no in-place sort.
            daticamere =new ObservableCollection<DatoSettimanale>(daticamere.OrderBy(x=> x.Descrizione));//Ordino per cognome

            // After sorting, the shared -1 line is moved to the top.
            DatoSettimanale indvisualitmp=daticamere.FirstOrDefault(x=> x.IdPrenotazione == -1);
            if(indvisualitmp!=null)
            {
                daticamere.Remove(indvisualitmp);
                daticamere.Insert(0, indvisualitmp);//Lo metto in testa
            }


            foreach (DatoGiornalieroSala item in datisalecalcolo)
            {
                // One row per room and booking; each day of that pair fills bridator own column.
                DatoSettimanaleSala item1 = datisale.FirstOrDefault(x => x.IdRisorsa == item.IdRisorsa&& x.IdPrenotazione==item.IdPrenotazione);
                if (item1 == null)
                {
                    item1 = new DatoSettimanaleSala();
                    item1.IdRisorsa = item.IdRisorsa;
                    item1.Risorsa = item.Descrizione;
                    item1.IdPrenotazione = item.IdPrenotazione;
                    item1.Ospite = item.Ospite;
                    datisale.Add(item1);
                }

                int giorno = item.Giorno.Subtract(DataFiltro).Days;

                // The display text is the guest count, with the meal appended when one is set.
                string specificastampa = item.Ospiti.ToString();
                if (item.Pasto != null)
                    specificastampa = specificastampa + item.Pasto;
                // Each of the three column properties is looked up by name. A second row for the
                // same resource, booking and day overwrites these values rather than adding to
                // them.
                item1.GetType().GetProperty("Giorno"+giorno.ToString("0")).SetValue(item1,item.Ospiti,null);
                item1.GetType().GetProperty("VisGiorno" + giorno.ToString("0")).SetValue(item1, specificastampa, null);
                item1.GetType().GetProperty("SpecificaGiorno" + giorno.ToString("0")).SetValue(item1, item.Specifica, null);

            }

        } 

        /// <summary>
        /// Totals calculation rows per Giorno value, one line per distinct DateTime in first-seen
        /// order with no sorting. Dates that differ only in time get separate lines. Nullable
        /// counts go through FunzioniNumeriche.AggiungiValore.
        /// </summary>
        internal ObservableCollection<DatoMensile> GetDatiMensili()
        {
            ObservableCollection<DatoMensile> datimensili =new ObservableCollection<DatoMensile>();
            ObservableCollection<DatoGiornalieroSala> datisale = new ObservableCollection<DatoGiornalieroSala>();
            foreach (DatoGiornaliero item in daticamerecalcolo) 
            {
                DatoMensile item1 = datimensili.FirstOrDefault(x => x.Data == item.Giorno);
                if (item1 == null)
                {
                    item1 = new DatoMensile();
                    item1.Data = item.Giorno;
                    datimensili.Add(item1);
                }
                item1.Breakfast += item.Breakfast;
                item1.Lunch += item.Lunch;
                item1.Dinner += item.Dinner;
                item1.PresentiNotte += item.PresentiNotte;
                item1.Presenti += item.Presenti;
                item1.Infanti = FunzioniNumeriche.AggiungiValore(item1.Infanti,item.Infanti);
                item1.Bambini = FunzioniNumeriche.AggiungiValore(item1.Bambini, item.Bambini);
                item1.Ragazzi = FunzioniNumeriche.AggiungiValore(item1.Ragazzi, item.Ragazzi);
                item1.Eventi = FunzioniNumeriche.AggiungiValore(item1.Eventi, item.Eventi);
            }
 
            return datimensili;
        }


        /// <summary>
        /// The four wrappers only choose the prefix code passed to aggiungivalore.
        /// </summary>
        private void aggiungiBreakfast(DatoSettimanale datocamera, int giorno, int ospiti)
        {

            aggiungivalore("B", datocamera, giorno, ospiti);
        }
        private void aggiungiLunch(DatoSettimanale datocamera, int giorno, int ospiti)
        {
            aggiungivalore("L", datocamera, giorno, ospiti);
        }
        private void aggiungiLunchCestino(DatoSettimanale datocamera, int giorno, int ospiti)
        {
            aggiungivalore("C", datocamera, giorno, ospiti);
        }
        private void aggiungiDinner(DatoSettimanale datocamera, int giorno, int ospiti)
        {
            aggiungivalore("D", datocamera, giorno, ospiti);
        }
        /// <summary>
        /// Adds ospiti into the DatoSettimanale property named prefix plus day: tipo D with giorno
        /// 2 reads Dinner2 and writes back the old value plus ospiti.
        /// </summary>
        private void aggiungivalore(string tipo, DatoSettimanale datocamera, int giorno, int ospiti)
        {

            StringBuilder stb = new StringBuilder();

            switch (tipo)
            {
                case "B" :
                    stb.Append("Breakfast");
                    break;   
                case "L" :
                    stb.Append( "Lunch");
                    break;
                case "D":
                    stb.Append("Dinner");
                    break;
                case "C": 
                    stb.Append("LunchCestino");
                    break;
            }

            stb.Append(giorno.ToString());
            // An offset with no matching property, such as a negative day, leaves proprieta null
            // and the next line throws.
            PropertyInfo proprieta = datocamera.GetType().GetProperty(stb.ToString());
            // as int? gives null for an empty cell, and GetValueOrDefault turns that into 0 before
            // adding.
            int vecchio = (proprieta.GetValue(datocamera,null) as int?).GetValueOrDefault();
            proprieta.SetValue(datocamera,vecchio + ospiti,null);

        }



        /// <summary>
        /// Adds one entry for each calculation row whose breakfast is non-zero, negatives included.
        /// Rows are not merged and keep daticamerecalcolo order; OraColazione and Ordine are copied
        /// as they are.
        /// </summary>
        public ObservableCollection<DatoColazioni> GetColazioni()
        {
            ObservableCollection<DatoColazioni> colazioni = new ObservableCollection<DatoColazioni>();

            foreach (DatoGiornaliero c in daticamerecalcolo.Where(x => x.Breakfast != 0))
            {
                string camera = c.Camera;
                DatoColazioni item1 = new DatoColazioni();
                item1.Ora = c.OraColazione;
                item1.Camera = camera;
                item1.NumeroOspiti = c.Breakfast;
                item1.Ordine = c.Ordine;
                colazioni.Add(item1);
            }

            return colazioni;
        }

        /// <summary>
        /// Loads channels whose Tipo is M, copying only Id and Descrizione; the query runs during
        /// the foreach while the context is still open.
        /// </summary>
        public ObservableCollection<Canali> CaricaMercati()
        {
            ObservableCollection<Canali> lista = new ObservableCollection<Canali>();
            using (LibreriaDBContext lct = new LibreriaDBContext())
            {

                foreach (canali x in lct.canali.Where(x=> x.Tipo=="M"))
                {
                    Canali obj = new Canali();
                    obj.Id = x.Id;
                    obj.Descrizione = x.Descrizione;
                    lista.Add(obj);
                }
            }
            return lista;
        }
    }
}
