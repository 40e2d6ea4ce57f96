using Disponibilita.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Input;

namespace Disponibilita.DataAccess
{
    public partial class DisponibiltaProvider
    {
        string stringaconnessionedb;
        ObservableCollection<Model.Tipologierisorse> listatipologie;
        ObservableCollection<StrutturaRicettiva> listastrutture;
        ObservableCollection<Model.Disponibilita> listadisponibilita;
        ObservableCollection<Allotment> listaallotment;
        ObservableCollection<DisponibilitaRisorse> listadiponibilitarisorse;
        ObservableCollection<DisponibilitaTipologie> listadisponibilitatipologie;
        ObservableCollection<DettaglioPrenotazione> listadettaglioprenotazioni;
        ObservableCollection<DettaglioPrenotazione> listadettagliolistaattesa;
        ObservableCollection<DatoSerie> listadatiserie;
        ObservableCollection<DatoPrenotazione> listadatiprenotazione;
        ObservableCollection<Contratto> listacontratti;

        DateTime datalavoro = DateTime.Now;
        internal int giornidisponibilita = 360; //giorni da caricare (1 anno)

        /// <summary>
        /// This resets the lists used by the filters. An empty room type and an empty contract come
        /// first. Ids -1 and -2 are special filter choices that come before the real contracts.
        /// </summary>
        public void CaricaDatiIniziali()
        {
            listatipologie.Clear();
            listatipologie.Add(new Tipologierisorse());
            listastrutture.Clear();

            listacontratti.Clear();
            listacontratti.Add(new Contratto());
            listacontratti.Add(new Contratto() { Id = -1, Descrizione = "Escludi tutti i contratti" });
            listacontratti.Add(new Contratto() { Id = -2, Descrizione = "Includi solo i contratti" });
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var listaStrutture = BRIRAFEN.strutturericettive.OrderBy(x => x.Id).ToList();
                    foreach (var item in listaStrutture)
                    {
                        StrutturaRicettiva itemstruttura = new StrutturaRicettiva()
                        {
                            Id = item.Id,
                            Descrizione = item.Descrizione,                         
                            ListaChiusure = new ObservableCollection<Strutturericettivechiusure>()
                            
                        };
                        listastrutture.Add(itemstruttura);
                    }
                //carico le chiusure
                foreach (var chiusura in BRIRAFEN.strutturericettivechiusure)
                {
                    var itemstruttura = listastrutture.FirstOrDefault(x=>x.Id == chiusura.IdStrutturaRicettiva);
                    if(itemstruttura!=null)
                    {
                        itemstruttura.ListaChiusure.Add(new Strutturericettivechiusure() { DataInizio = chiusura.DataInizio, DataFine = chiusura.DataFine, IdStrutturaRicettiva = chiusura.IdStrutturaRicettiva });
                    }
                }

                    //carico la tipologia risorse

                    var queryalldescrizioni = from Ttipol in BRIRAFEN.tipologierisorse
                                              where (Ttipol.Tipo == "C" || Ttipol.Tipo == "A") && (Ttipol.swObsoleto == null || Ttipol.swObsoleto == false)
                                              orderby Ttipol.Ordine,Ttipol.Codice
                                              select new { Ttipol, TotaleCamere=BRIRAFEN.risorse.Count(z=>z.IdTipologieRisorse == Ttipol.Id) };

                    var listarisultati = queryalldescrizioni.ToList();
                    foreach (var item in listarisultati)
                    {
                        Tipologierisorse itemdescrizioni = new Tipologierisorse()
                        {
                            Id= item.Ttipol.Id,
                            Codice= item.Ttipol.Codice,
                            Descrizione= item.Ttipol.Descrizione,
                            Tipo= item.Ttipol.Tipo,
                            swOverbooking=item.Ttipol.swOverbooking,
                            TotaleCamere=item.TotaleCamere,
                            Ordine=item.Ttipol.Ordine
                        };
                        //e qua per le tipologie intermedie aggiusto, e ovviamente le aggiungo vuote 
                        if (itemdescrizioni.swOverbooking == true) itemdescrizioni.TotaleCamere = 0;
                        listatipologie.Add(itemdescrizioni);
                    }

                    foreach (var item in BRIRAFEN.ctrhotel)
                    {
                        Contratto itemcontratto = new();
                        itemcontratto.Id = item.Id;
                        itemcontratto.Descrizione = item.Descrizione;
                        listacontratti.Add(itemcontratto);
                    }
            }
        }

        public void CaricaDatiDisponibilita(DateTime datainizio, int idstruttura, int? idtipologia)
        {
            Mouse.OverrideCursor = Cursors.Wait;
            //creo il periodo di 1 anno
            DateTime datafine = datainizio.AddDays(giornidisponibilita - 1);

            listadisponibilita.Clear();
            listadisponibilitatipologie.Clear();
            listaallotment.Clear();
            listadatiprenotazione.Clear();
            listadiponibilitarisorse.Clear();

            // A new instance is created here rather than cleared, so callers must fetch
            // GetDatiSerie again after every load.
            listadatiserie = new ObservableCollection<DatoSerie>();
            
            //1 prendo la disponibilita delle risorse
            CaricaDisponibilta(datainizio, datafine, idstruttura, idtipologia);

            using var BRIRAFEN = new LibreriaDBContext();
            //prima ctrhotelmodifiche
            var queryctrhotelmodifiche = from Tmod in BRIRAFEN.ctrhotelmodifiche
                                         select new
                                         {
                                             idctrhotel = Tmod.ctrhotelriferimenti.IdCtrHotel,
                                             idtipologia = Tmod.IdTipologieRisorse,
                                             datainizio = Tmod.DataInizio,
                                             datafine = Tmod.DataFine,
                                             quantita = Tmod.NumeroCamere
                                         };
            List<ModificheAllotment> listamodificheallotment = new List<ModificheAllotment>();
            foreach (var item in queryctrhotelmodifiche)
            {
                // Each change is spread into one row per day, both ends included, so later lookups
                // can match on a single date.
                for (DateTime data = item.datainizio; data <= item.datafine; data = data.AddDays(1))
                    listamodificheallotment.Add(new ModificheAllotment() { IdCtrhotel = item.idctrhotel, Data = data, IdTipologia = item.idtipologia, NumeroCamere = item.quantita });
            }

            //poi leggo allotment
            var querycontratti = (from date in BRIRAFEN.ctrhoteldate
                                    where date.DataInizio <= datafine
                                    orderby date.ctrhotelstagioni.ctrhotelriferimenti.ctrhotel.Id, date.DataInizio
                                    select new
                                    {
                                        allotment = date.ctrhotelstagioni.ctrhotelriferimenti.ctrhotel,
                                        riferimento = date.ctrhotelstagioni.ctrhotelriferimenti,
                                        date = date,
                                        stagione = date.ctrhotelstagioni,
                                        tipologie = date.ctrhotelstagioni.ctrhoteltipologie,
                                    })
                                    .ToList();

            //ricopio la query per aggiustare le date per i periodi sovrapposti
            querycontratti = querycontratti.Where(x => x.allotment.swObsoleto == false||x.allotment.swObsoleto==null).ToList();
            for (int i = 0; i < querycontratti.Count; i++)
            {
                var item = querycontratti[i];
                var itemdatafine = item.riferimento.DataFine; //data di default
                // The end of a season comes from the row after it, which relies on the list being
                // ordered by contract and start date. The last row, or a row whose next row
                // belongs to another contract, keeps the reference end date.
                if (item != querycontratti.Last())
                {
                    var prossimoitem = querycontratti[i + 1];
                    if (item.riferimento.ctrhotel.Id == prossimoitem.riferimento.ctrhotel.Id)
                    {
                        // When the next row is a different reference of the same contract, this
                        // row runs to bridator own reference end. When it is the same reference, this
                        // row ends the day before the next season starts, so seasons never double
                        // count a day.
                        if (prossimoitem.riferimento.Id != querycontratti[i].riferimento.Id) //se il riferimento è diverso da questo
                            itemdatafine = querycontratti[i].riferimento.DataFine; //passo alla sua data fine in quanto il prossimo riferimento sovrappone il precedente
                        else itemdatafine = prossimoitem.date.DataInizio.AddDays(-1);//se è lo stesso rifierimento id, aggiorno la data fine della stagione come mi sa che ho fatto nel progetto
                    }
                }

                // Only contract periods that overlap the loaded window are spread into days. The
                // start date is clamped onto the tracked entity, so the same object keeps the
                // clamped date for the rest of this call.
                if (item.date.DataInizio <= datafine && itemdatafine >= datainizio)
                {
                    if (itemdatafine > datafine) itemdatafine = datafine;
                    if (item.date.DataInizio < datainizio) item.date.DataInizio = datainizio;

                    foreach (var tipologia in item.tipologie)
                    {
                        if (idtipologia == null || tipologia.IdTipologieRisorse == idtipologia) //la tipologia potrebbe essere sbagliata e quindi ovviamente salto
                        {
                            //chiudo perchè probabilmente devo mettere in questo punto la prenotazione, tanto non posso caricare allotment e prenotazioni simultaneamente
                            for (DateTime giorno = item.date.DataInizio; giorno <= itemdatafine; giorno = giorno.AddDays(1))
                            {
                                // There is one Allotment per contract and room type, and it holds
                                // a day row for every day of the window. That is why the lookup on
                                // Dati for any clamped day always finds a row.
                                var itemallotment = listaallotment.FirstOrDefault(x => x.Id == item.allotment.Id && x.IdTipologia == tipologia.IdTipologieRisorse);
                                if (itemallotment == null)
                                {
                                    //se non ho già inserito non ho la tipologia, faccio una sortafa di creazione
                                    itemallotment = new Allotment                                    
                                    {
                                        Id = item.allotment.Id,
                                        Descrizione = item.allotment.Descrizione,
                                        IdTipologia = tipologia.IdTipologieRisorse,
                                        Dati=creadatiallotment(datainizio,datafine),
                                        GiornoArrivo=item.riferimento.GiornoArrivo,
                                        Ordine= listatipologie.FirstOrDefault(x => x.Id == tipologia.IdTipologieRisorse).Ordine,
                                        swSerie = item.allotment.swSerie,
                                        swProprioAllotment= item.allotment.swProprioAllotment,
                                        swChannel= item.allotment.IdChannelManager!= null
                                    };
                                    listaallotment.Add(itemallotment);
                                }
                                var itemallotmentdato = itemallotment.Dati.FirstOrDefault(x => x.Data == giorno);
                                // Series and own allotments keep default day values here, and are
                                // filled elsewhere with their bookings.
                                if (itemallotment.swSerie != true && itemallotment.swProprioAllotment != true)
                                {
                                    //24.07.2023
                                    //a questo punto calcolo quello che è l'allotment effettivo, confrontando - la camere in esposizione con la camere caricate
                                    //-la data di release, se non c'è la data di release ed ho i giorni di release allora uso la data di release, non posso fare l'opposto in quanto se metto la data di release sul calcolo è sbagliato
                                    //-serve anche il contigente release n camere con n giorni release

                                    //prendo il totale dalla camere della tabella e la aggiusto
                                    itemallotmentdato.NumeroCamere = tipologia.NumeroCamere ?? 0;
                                    itemallotmentdato.Caricate = tipologia.NumeroCamere ?? 0;                                    
                                    itemallotmentdato.NumeroCamereGarantite = tipologia.NumeroCamereGarantite ?? 0;
                                    itemallotmentdato.DataRelease = item.stagione.DataRelease;
                                    itemallotmentdato.GiorniRelease = item.stagione.GiorniRelease;
                                    itemallotmentdato.GiorniRelease2 = tipologia.GiorniRelease;
                                    itemallotmentdato.NumeroCamere2 = tipologia.ContingenteRelease;
                                    foreach (var modificaallotmet in listamodificheallotment.Where(x => x.IdCtrhotel == itemallotment.Id && x.IdTipologia == itemallotment.IdTipologia && x.Data == giorno))
                                    {
                                        // Changes to guaranteed rooms apply only when the contract
                                        // already guarantees some rooms, and the result is floored
                                        // at zero. Loaded rooms take the change with no floor.
                                        if (itemallotmentdato.NumeroCamereGarantite != 0)
                                        {
                                            itemallotmentdato.NumeroCamereGarantite += modificaallotmet.NumeroCamere;
                                            if (itemallotmentdato.NumeroCamereGarantite < 0) itemallotmentdato.NumeroCamereGarantite = 0;
                                        }
                                        itemallotmentdato.NumeroCamere += modificaallotmet.NumeroCamere;
                                        itemallotmentdato.Caricate += modificaallotmet.NumeroCamere;//03.08.2023 devo anche qua aggiustare le modifiche...
                                    }

                                }
                            }
                        }
                    }
                }
            }

            // Room use has to be taken off before the allotment release step, which reads the
            // working date.
            ScaricoCamere(datainizio, datafine, idstruttura, idtipologia);

            scaricadisponibilitaallotment(datainizio, datafine, idstruttura);
            // The cursor is restored before the totals loop, so the last part of the work runs
            // with the normal cursor.
            Mouse.OverrideCursor = Cursors.Arrow;

            for (DateTime giorno = datainizio; giorno <= datafine; giorno = giorno.AddDays(1))
            {
                var itemdisp = listadisponibilita.FirstOrDefault(x => x.Data == giorno);
                // Channel-manager allotments are left out of the daily totals. Only own and series
                // contracts are counted here.
                foreach (var allotment in listaallotment.Where(x=>x.swChannel==false))//sia propri che serie                
                {
                    foreach (var datoallotment in allotment.Dati.Where(x => x.Data == giorno))
                    {
                        //devo adeguare il numerocamere in caso di nmerocamere garantite negativi
                        if (datoallotment.NumeroCamereGarantite < 0) datoallotment.NumeroCamereGarantite = 0;

                        // Release rules apply when there is a release date, or release days, or a
                        // second release span. A row with none of them keeps bridator loaded room
                        // count.
                        if (!(datoallotment.DataRelease.IsNullOrZero() && datoallotment.GiorniRelease.IsNullOrZero()) || datoallotment.GiorniRelease2.IsNullOrZero() == false)
                        {
                            //qua devo regolare l'allotment in base alla release - devo rilasciare 1,2,3 notti prima o un contingente di n camere con 1,2,3 notti prima
                            //27.07.2023 team tickets 3865-4340-4359
                            //se non ho la data di release, uso i giorni release
                            var datarelease = !datoallotment.DataRelease.IsNullOrZero() ? datoallotment.DataRelease.Value : giorno.AddDays(-datoallotment.GiorniRelease.ToInt());
                            //se ci ho il giorno di arrivo("arrivo di mercoledi") devo anticipare il release al mercoledi
                            if (allotment.GiornoArrivo != null && allotment.GiornoArrivo != 7) //il 7 è la domenica che è sottinteso
                            {
                                while ((int)datarelease.DayOfWeek != allotment.GiornoArrivo) datarelease = datarelease.AddDays(-1); //lo anticipo al giorno di arrivo, serve per i controlli sottostanti
                            }
                            // Once the working date is past the release, guaranteed rooms win.
                            // Otherwise only the release contingent can stay, and only if bridator own
                            // later deadline has not passed.
                            if (datalavoro > datarelease) //siamo al di la della data di release
                            {
                                //a questo punto se ho garantite devo usare quelle, altrimenti devo usare le prima release
                                if (datoallotment.NumeroCamereGarantite != 0) datoallotment.NumeroCamere = datoallotment.NumeroCamereGarantite;
                                else
                                {
                                    if (datoallotment.NumeroCamere2.IsNullOrZero()) datoallotment.NumeroCamere = 0; //certi casi ho proprio 0 le camere da liberare prime
                                    else
                                    {
                                        //18.08.2023 nei casi in cui ho la prima release, devo verificare ulteriormente i giorni della data, in quanto posso ancora avere altre restrizioni
                                        //es io 16 agosto ho 13 agosto release5, 7 release 3 contingente 40
                                        datarelease = datarelease.AddDays(datoallotment.GiorniRelease.ToInt() - datoallotment.GiorniRelease2.ToInt());
                                        if (datalavoro > datarelease)
                                        {
                                            datoallotment.NumeroCamere = 0;
                                        }
                                        else
                                        {
                                            // The contingent caps the rooms left and never raises
                                            // them.
                                            if (datoallotment.NumeroCamere > datoallotment.NumeroCamere2 && datoallotment.NumeroCamere != null && datoallotment.NumeroCamere2 != null) datoallotment.NumeroCamere = datoallotment.NumeroCamere2;
                                        }
                                    }
                                }
                            }
                            else if (!datoallotment.GiorniRelease2.IsNullOrZero())
                            {
                            /*
                                18.08.2023 - caso particolare, se ho la prima release devo verificare anche quella
                                es: un contratto release una notte con contingente realease a 2 notti, al lunedi per giovedi l'albergatore mi lascia liberi fino a 40 per prenotare al venerdi
                                io prenoto 20 normale, ora devo vedere quante sono libere, ovvero 40
                                es2. io ho prenoto 30 quando ne ho liberi 40, soi devo scaricare alla prima release 30 246 216
                                es3.hanno prenotato 45 della prima relase, io ho prenotato 5 ancora, dovrei poterlo fare in quanto ne hanno prenotato 45 e dovrebbero avere 40
                                ovvero per fare il 40-resto prenotati ho fatto 0 non numerocamere-resto(temp) e ho sempre 0
                            */                                
                                if (datalavoro > giorno.AddDays(-datoallotment.GiorniRelease2.ToInt()))//sono entrato nel giorni da relase2, ovvero la prima fase
                                {                                
                                    if (!datoallotment.NumeroCamere2.IsNullOrZero())
                                    {
                                        //23.08.2023 caso allotment: ho liberato 10 camere con 2 giorni, ho solo 2 prenotazioni quindi devo poter prenotare 8, fatto, in quanto mi sono liberato 8                                    
                                        if (datoallotment.NumeroCamere >= datoallotment.NumeroCamere2 && datoallotment.NumeroCamere != null && datoallotment.NumeroCamere2 != null)
                                            datoallotment.NumeroCamere -= datoallotment.NumeroCamere2;
                                        else datoallotment.NumeroCamere = 0;
                                    }
                                    else datoallotment.NumeroCamere = 0;
                                }
                            }
                        }
                    }
                    if (itemdisp != null)
                    {
                        //nel summ devo escludere i numeroCamere 0, prende la release nelle ultime due notti quando non rilascio un cavolo di niente                        
                        itemdisp.CamereAllotment += allotment.Dati.Where(x => x.Data == giorno && x.NumeroCamere != null && x.NumeroCamere>0).Sum(x => x.NumeroCamere ?? 0); //dati è numerocamere inidipendente dall'allotment faccio il calcolo
                        // Guaranteed rooms were clamped at zero above, but only for rows of this
                        // day.
                        itemdisp.AllotmentGarantite += allotment.Dati.Where(x => x.Data == giorno).Sum(x => x.NumeroCamereGarantite);
                        itemdisp.CamereSerie += allotment.Dati.Where(x => x.Data == giorno && x.CamereSerie != null && x.CamereSerie > 0).Sum(x => x.CamereSerie ?? 0);
                    }
                }
            }

            //--------------------------------------------------------------------------
            //carico le disponibilita e tipologie
            for (DateTime data = datainizio; data <= datafine; data = data.AddDays(1))
            {                
                // Missing days are filled in only when the list already has some rows. An empty
                // list stays empty.
                if(listadisponibilita!=null && listadisponibilita.Count > 0)
                {
                    // This runs only when no row exists for the date, so the TotaleCamere lookup
                    // finds nothing and throws.
                    if (listadisponibilita.FirstOrDefault(x => x.Data == data) == null) listadisponibilita.Add(new Model.Disponibilita() { Data = data, TotaleCamere = listadisponibilita.FirstOrDefault(x => x.Data == data).TotaleCamere });
                }
                if (listadisponibilitatipologie != null && listadisponibilitatipologie.Count > 0)
                {
                    if (listadisponibilitatipologie.FirstOrDefault(x => x.Data == data) == null) listadisponibilitatipologie.Add(new DisponibilitaTipologie() { Data = data });
                }
            }
        }

        /// <summary>
        /// This returns one empty row per day of the window, so every allotment has exactly one row
        /// per date.
        /// </summary>
        private List<DatiAllotment> creadatiallotment(DateTime datainizio, DateTime datafine)
        {
            //26.07.2023 non mi ricordavo minimamente a cosa serviva questo produrrio, era stato un nuovo modo di creare una approccio diverso al calcolo dei dati, in questo modo per ogni giorno
            //creo un oggetto che contiene sia il valore quello da prenotazioni sia le allotment
            List<DatiAllotment> listadati = new List<DatiAllotment>();
            for (DateTime giorno = datainizio; giorno <= datafine; giorno = giorno.AddDays(1))
            {
                listadati.Add(new DatiAllotment() { Data = giorno });
            }
            return listadati;
        }

        /// <summary>
        /// This builds one row per day from each bookable resource. Type C adds one room to the day
        /// and type totals. Other types give a quantity row per resource and day.
        /// </summary>
        private void CaricaDisponibilta(DateTime datainizio, DateTime datafine, int idstruttura, int? idtipologia)
        {
            //tabelle temporanee
            listadisponibilita = new ObservableCollection<Model.Disponibilita>();
            listadettaglioprenotazioni = new ObservableCollection<DettaglioPrenotazione>();
            listadettagliolistaattesa = new ObservableCollection<DettaglioPrenotazione>();

            using var BRIRAFEN = new LibreriaDBContext();
            //26.07.2023 riguardando sta query mi sa che carica solo le risorse prenotabili, non risorse da minibar, lavanderie, etc

            var zz = from risorse in BRIRAFEN.risorse
                     join tipologie in BRIRAFEN.tipologierisorse
                     on risorse.IdTipologieRisorse equals tipologie.Id
                     where tipologie.Tipo == "C" || tipologie.Tipo == "R"
                     && (risorse.QuantitaMassima != null && risorse.QuantitaMassima > 0) && (risorse.swObsoleto == null || risorse.swObsoleto == false)

                    select new
                    {
                        risorse,
                        tipologie
                    };

            //02.03.2023 reintrodotto il controllo sulla strutturericettiva che mi è sfuggito
            if (Libreria.InfoGlobali.LicenzaUso != "792" || idstruttura != 9999) zz = zz.Where(x => x.risorse.IdStrutturaRicettiva == idstruttura);
            //all'inizio avevo messo il where prima del select e giustamente non andava perchè il controllo è fatto prima del select
            if (idtipologia != null) zz = zz.Where(x => x.tipologie.Id == idtipologia);

            var listarisorse = zz.ToList();
            foreach (var item in listarisorse)
            {
                //salto le risorse che non sono nelle realtivie date - sperem sei messo bene ste condizioni

                DateTime datinig;
                DateTime datfing;

                // A resource counts only if bridator own validity overlaps the window. A null or zero
                // date on either end means there is no limit on that side.
                if ((item.risorse.DataInizio.IsNullOrZero() || item.risorse.DataInizio <= datafine)
                    && (item.risorse.DataFine.IsNullOrZero() || item.risorse.DataFine >= datainizio))
                {
                    //se la data inizio è nell'intervallo o è nulla 
                    datinig = datainizio;
                    // The start and end are clamped inside the window, so the day loop never goes
                    // outside it.
                    if (!item.risorse.DataInizio.IsNullOrZero() && item.risorse.DataInizio > datainizio && item.risorse.DataInizio <= datafine) datinig = item.risorse.DataInizio.Value;
                    //27.07.2023 se le date hanno un estremo interno le devo sistemare alle date di filtro
                    datfing = datafine;
                    if (!item.risorse.DataFine.IsNullOrZero() && item.risorse.DataFine <= datafine && item.risorse.DataFine >= datainizio) datfing = item.risorse.DataFine.Value;
                    for (DateTime giorno = datinig; giorno <= datfing; giorno = giorno.AddDays(1))
                    {
                        if (item.tipologie.Tipo == "C")//parte camerista
                        {
                            int quantita = 1;
                            // On closure days the room is still added to the list with zero, so
                            // the day row exists.
                            if (GiornoChiuso(idstruttura, giorno)) quantita = 0;  //levo la disponibilta

                            ////carico le disponibilita sempre in quanto poi le tengo e le uso per il confronto
                            var itemdisp = listadisponibilita.FirstOrDefault(x => x.Data == giorno);
                            if (itemdisp == null) //carico il nuovo 
                            {
                                itemdisp = new Model.Disponibilita { Data = giorno };
                                listadisponibilita.Add(itemdisp);
                            }
                            // Overbooking types add to the per-type count but never to the total.
                            if (item.tipologie.swOverbooking == null || item.tipologie.swOverbooking == false) itemdisp.TotaleCamere += quantita;
                            //sta cosa potrei metterla a atto, tanto la tabella è fissa
                            var itemdischab = listadisponibilitatipologie.FirstOrDefault(x => x.Tipologia.Id == item.risorse.IdTipologieRisorse && x.Data == giorno);
                            if (itemdischab == null) //carico il nuovo 
                            {
                                itemdischab = new DisponibilitaTipologie();
                                itemdischab.Tipologia = listatipologie.FirstOrDefault(x => x.Id == item.risorse.IdTipologieRisorse);
                                itemdischab.Data = giorno;
                                listadisponibilitatipologie.Add(itemdischab);
                            }
                            itemdischab.NumeroCamere += quantita;
                        }
                        else
                        {
                            //carico le atltre risorse in disponibiltarisorse
                            DisponibilitaRisorse varriderisorse = new DisponibilitaRisorse() { IdRisorsa = item.risorse.Id, Data = giorno, Risorsa = item.risorse.Descrizione, Quantita = item.risorse.QuantitaMassima.Value }; listadiponibilitarisorse.Add(varriderisorse);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// This throws if idstruttura is not among the loaded properties, including 9999, because
        /// it uses First.
        /// </summary>
        private bool GiornoChiuso(int idstruttura, DateTime giorno)
        {
            bool test = false;
            var chiusura = listastrutture.First(x => x.Id == idstruttura).ListaChiusure.FirstOrDefault(w => w.DataInizio <= giorno && w.DataFine >= giorno);

            if (chiusura != null) test = true;

            return test;
        }

        /// <summary>
        /// When the type has no row for the day, one is created with a negative count, so usage
        /// without capacity stays visible.
        /// </summary>
        private void scaricadatotipologia(DateTime corrente, int quantita, string stato, int idtipologia)
        {
            var itemdischab = listadisponibilitatipologie.FirstOrDefault(x => x.Data == corrente && x.Tipologia.Id == idtipologia);
            if (itemdischab != null)
            {
                itemdischab.NumeroCamere -= quantita;
            }
            else
            {
                //carico sempre perchè poi devo comunque ridurre
                itemdischab = new DisponibilitaTipologie()
                {
                    Data = corrente,
                    Tipologia = listatipologie.First(x => x.Id == idtipologia),
                    NumeroCamere = quantita * -1
                };
                listadisponibilitatipologie.Add(itemdischab);
            }
        }

        /// <summary>
        /// Days outside the loaded window are ignored. Group bookings go to ConfermateGruppi and
        /// the others to CamereConfermate. Licence 84 also counts options as confirmed. States not
        /// listed change nothing.
        /// </summary>
        private void scaricadato(DateTime corrente, int quantita, string stato, bool? swgruppo)
        {
            var itemdisp = listadisponibilita.FirstOrDefault(x => x.Data == corrente);
            if (itemdisp != null)
            {
                switch (stato)
                {
                    case "CO":
                    case "CK":
                    case "EA":
                        if (swgruppo == true) itemdisp.ConfermateGruppi += quantita;
                        else itemdisp.CamereConfermate += quantita;
                        break;
                    case "CC":
                        itemdisp.CamereChiuse += quantita;
                        break;
                    case "LA":
                        itemdisp.ListaAttesa += quantita;
                        break;
                    case "OP":
                        itemdisp.CamereOpzioni += quantita;
                        if (Libreria.InfoGlobali.LicenzaUso == "84")
                        {
                            if (swgruppo == true) itemdisp.ConfermateGruppi += quantita;
                            else itemdisp.CamereConfermate += quantita;
                        }
                        break;
                    case "AC":
                        if (swgruppo == true) itemdisp.ConfermateGruppi += quantita;
                        else itemdisp.CamereConfermate += quantita;
                        break;                    
                }
            }
        }

        private void caricadisponibilitatipologia()
        {

        }

        /// <summary>
        /// This adds into two views: a detail keyed by day, booking and type id, and a total per
        /// booking and type name that has one entry per day. The fields are set only on the first
        /// call for each key.
        /// </summary>
        private void aggiungidettaglio(DateTime corrente, int idprenotazione, int progressivo, string descrizione, int? idtipologia, string tipologia, int quantita, string agenzia, bool swcamere, int? pax, DateTime datainizio, DateTime? datascadenza, int? idcontratto, int quantitanonassegnata, DateTime dataarrivo, DateTime datapartenza,int? idcanale)
        {
            var itemdettagli = listadettaglioprenotazioni.FirstOrDefault(x => x.Data == corrente && x.IdPrenotazione == idprenotazione && x.IdTipologia == idtipologia);
            if (itemdettagli == null)
            {
                itemdettagli = new Model.DettaglioPrenotazione();
                itemdettagli.Data = corrente;
                itemdettagli.IdPrenotazione = idprenotazione;
                itemdettagli.IdTipologia = idtipologia;
                itemdettagli.Agenzia = agenzia;
                itemdettagli.Tipologia = tipologia;
                itemdettagli.Progressivo = progressivo;
                itemdettagli.Descrizione = descrizione;
                itemdettagli.DataScadenza = datascadenza;
                itemdettagli.DataArrivo = dataarrivo;
                itemdettagli.DataPartenza = datapartenza;
                listadettaglioprenotazioni.Add(itemdettagli);
            }
            itemdettagli.Quantita += quantita;
            itemdettagli.QuantitaNonAssegnata += quantitanonassegnata;

            var itemdatoprenotazioni = listadatiprenotazione.FirstOrDefault(x => x.IdPrenotazione == idprenotazione && x.Tipologia == tipologia);
            if (itemdatoprenotazioni == null)
            {
                //carica per tipologia - i totali
                itemdatoprenotazioni = new();
                itemdatoprenotazioni.Progressivo = progressivo;
                itemdatoprenotazioni.Descrizione = descrizione;
                itemdatoprenotazioni.IdPrenotazione = idprenotazione;
                itemdatoprenotazioni.Agenzia = agenzia;
                itemdatoprenotazioni.Tipologia = tipologia;
                itemdatoprenotazioni.IdContratto = idcontratto;
                itemdatoprenotazioni.IdCanale = idcanale;
                itemdatoprenotazioni.DataScadenza = datascadenza;
                itemdatoprenotazioni.Dati = new ObservableCollection<DataPrenotazione>();
                listadatiprenotazione.Add(itemdatoprenotazioni);
            }
            //carica per data i totali
            var itemdato = itemdatoprenotazioni.Dati.FirstOrDefault(x => x.Data == corrente);
            if (itemdato == null)
            {
                itemdato = new DataPrenotazione();
                itemdato.Data = corrente;
                itemdatoprenotazioni.Dati.Add(itemdato);
            }
            itemdato.Camere += quantita;
            itemdato.Pax += FunzioniNumeriche.ToInt(pax);
        }

        /// <summary>
        /// This is the same as aggiungidettaglio for waiting-list rows, but it keeps no per-booking
        /// totals.
        /// </summary>
        private void aggiungidettaglioattesa(DateTime corrente, int idprenotazione, int progressivo, string descrizione, int? idtipologia, string tipologia, int quantita, string agenzia, bool swcamere, int? pax, DateTime datainizio, DateTime? datascadenza, int? idcontratto, int quantitanonassegnata, DateTime dataarrivo, DateTime datapartenza,int? idcanale)
        {
            var itemdettagli = listadettagliolistaattesa.FirstOrDefault(x => x.Data == corrente && x.IdPrenotazione == idprenotazione && x.IdTipologia == idtipologia);
            if (itemdettagli == null)
            {
                itemdettagli = new Model.DettaglioPrenotazione();
                itemdettagli.Data = corrente;
                itemdettagli.IdPrenotazione = idprenotazione;
                itemdettagli.IdTipologia = idtipologia;
                itemdettagli.Agenzia = agenzia;
                itemdettagli.Tipologia = tipologia;
                itemdettagli.Progressivo = progressivo;
                itemdettagli.Descrizione = descrizione;
                itemdettagli.DataScadenza = datascadenza;
                itemdettagli.DataArrivo = dataarrivo;
                itemdettagli.DataPartenza = datapartenza;
                listadettagliolistaattesa.Add(itemdettagli);
            }
            itemdettagli.Quantita += quantita;
            itemdettagli.QuantitaNonAssegnata += quantitanonassegnata;
        }

        public ObservableCollection<Tipologierisorse> GetListatipologie()
        {
            return listatipologie;
        }

        public ObservableCollection<StrutturaRicettiva> GetListaStrutture()
        {
            return listastrutture;
        }

        public ObservableCollection<DatoPrenotazione> GetDatiPrenotazioni()
        {
            return listadatiprenotazione;
        }

        public ObservableCollection<DatoSerie> GetDatiSerie()
        {
            return listadatiserie;
        }

        public ObservableCollection<Model.Disponibilita> GetListaDisponibilita()
        {
            return listadisponibilita;
        }

        public ObservableCollection<Allotment> GetListaAllotment()
        {
            return listaallotment;
        }

        public ObservableCollection<DisponibilitaRisorse> GetListaDiponibilitaRisorse()
        {
            return listadiponibilitarisorse;
        }

        public ObservableCollection<DisponibilitaTipologie> GetListaDisponibilitaTipologie()
        {
            return listadisponibilitatipologie;
        }

        /// <summary>
        /// This returns new filtered copies, so changes to the returned list do not reach the
        /// stored details.
        /// </summary>
        internal ObservableCollection<DettaglioPrenotazione> GetListaDettaglioPrenotazioni(DateTime data, int? idtipologia)
        {
            var listatemp = new ObservableCollection<DettaglioPrenotazione>(listadettaglioprenotazioni.Where(x => x.Data == data));
            if (idtipologia != null) listatemp = new ObservableCollection<DettaglioPrenotazione>(listatemp.Where(x => x.IdTipologia == idtipologia));
            return listatemp;
        }

        internal ObservableCollection<DettaglioPrenotazione> GetListaDettaglioListaAttesa(DateTime data, int? idtipologia)
        {
            var listatemp = new ObservableCollection<DettaglioPrenotazione>(listadettagliolistaattesa.Where(x => x.Data == data));
            if (idtipologia != null) listatemp = new ObservableCollection<DettaglioPrenotazione>(listatemp.Where(x => x.IdTipologia == idtipologia));
            return listatemp;
        }

        internal ObservableCollection<Contratto> GetContratti()
        {
            return listacontratti;
        }

        /// <summary>
        /// This covers 100 days starting at datainizio. It lists bookings of state EA, or
        /// highlighted bookings that are not CA.
        /// </summary>
        internal ObservableCollection<DatiEventi> GetDatiEventi(DateTime datainizio)
        {
            //restituisce una lista di dati aggregati e raggruppati per eventi che si accavallano come un evento gruppo potrebbe essere di interesse per la disponibilità
            DateTime datafine = datainizio.AddDays(99);
            ObservableCollection<DatiEventi> listadatieventi = new ObservableCollection<DatiEventi>();
            using var BRIRAFEN = new LibreriaDBContext();
            var querygruppi = from prenotazioni in BRIRAFEN.prenotazioni
                              where (prenotazioni.DataFine >= datainizio && prenotazioni.DataInizio <= datafine)
                              && (prenotazioni.Stato == "EA" || prenotazioni.Stato != "CA" && prenotazioni.swEvidenziaPlanning == true)
                              select prenotazioni;
            foreach (var itemgruppi in querygruppi)
            {
                //salto gli eventi EA che durano piu di un mese
                if (itemgruppi.Stato == "EA" && itemgruppi.DataFine.Subtract(itemgruppi.DataInizio).Days > 30) continue;

                // The departure day is not included, so only the nights are listed. Each day's
                // text starts with the weekday and date, and then one line per event.
                for (DateTime data = itemgruppi.DataInizio; data < itemgruppi.DataFine; data = data.AddDays(1))
                {
                    //carico l'evento stesso
                    var itemevento = listadatieventi.FirstOrDefault(x => x.Data == data);
                    if (itemevento == null)
                    {
                        itemevento = new();
                        itemevento.Data = data;
                        itemevento.Descrizione = Libreria.InfoGlobali.GiornoSettimana(data) + " " + data.ToString("dd/MM/yyyy") + Environment.NewLine;
                        listadatieventi.Add(itemevento);
                    }
                    itemevento.Descrizione += itemgruppi.Descrizione + " dal " + itemgruppi.DataInizio.ToString("dd/MM/yyyy") + " al " + itemgruppi.DataFine.ToString("dd/MM/yyyy") + Environment.NewLine;
                }
            }

            return listadatieventi;   
        }

        internal ObservableCollection<DisponibilitaRisorse> GetListaAltreRisorse()
        {
            return listadiponibilitarisorse;
        }

        /// <summary>
        /// Quantities are added at three levels: total (0), channel (1), and channel plus agency
        /// (2). Type C adds to the current figure, and anything else adds to the previous one. A
        /// room type not in the list is ignored.
        /// </summary>
        private void CaricaDatoVenduto(ObservableCollection<DatoVenduto> lista, int idtipologia, int quantita, int? idCanale, string canale, int? idClifor, string agenzia, string tipo)
        {
            //30.06.2020 il canale non c'è sempre, deve essere opzionale

            var itemdatovenduto = lista.FirstOrDefault(x => x.IdTipologia == idtipologia);
            if (itemdatovenduto != null) //se è null è un tipo che non serve per statistiche
            {
                //totali
                var itemdettaglio = itemdatovenduto.Processes.FirstOrDefault(x => x.Livello == 0);
                if (itemdettaglio == null)
                {
                    itemdettaglio = new() { Livello = 0, DescrizioneSoggetto = "TOTALE" };
                    itemdatovenduto.Processes.Add(itemdettaglio);
                }
                if (tipo == "C") itemdettaglio.QuantitaCorrente += quantita; else itemdettaglio.QuantitaPrecedente += quantita;

                //aggrego prima per canale
                int idcanale = 0;
                // A missing channel is grouped under id 0.
                string descrizione = "CANALE NON DEFINITO";
                if (idCanale != null)
                {
                    idcanale = idCanale.Value;
                    descrizione = canale;
                }
                itemdettaglio = itemdatovenduto.Processes.FirstOrDefault(x => x.Livello == 1 && x.IdCanale == idcanale);
                if (itemdettaglio == null)
                {
                    itemdettaglio = new() { Livello = 1, IdCanale = idcanale, DescrizioneSoggetto = descrizione };
                    itemdatovenduto.Processes.Add(itemdettaglio);
                }
                if (tipo == "C") itemdettaglio.QuantitaCorrente += quantita; else itemdettaglio.QuantitaPrecedente += quantita;

                //poi per singola agenzia
                int idsoggetto = 0;
                // Without an agency, the level 2 row reuses the channel description.
                if (idClifor != null)
                {
                    idsoggetto = idClifor.Value;
                    descrizione = agenzia;
                }
                itemdettaglio = itemdatovenduto.Processes.FirstOrDefault(x => x.Livello == 2 && x.IdCanale == idcanale && x.IdSoggetto == idsoggetto);
                if (itemdettaglio == null)
                {
                    itemdettaglio = new() { Livello = 2, IdCanale = idcanale,IdSoggetto=idsoggetto, DescrizioneSoggetto = descrizione };
                    itemdatovenduto.Processes.Add(itemdettaglio);
                }
                if (tipo == "C") itemdettaglio.QuantitaCorrente += quantita; else itemdettaglio.QuantitaPrecedente += quantita;
            }
        }

        /// <summary>
        /// This is true when the resource has a non-new-arrival booking under the same progressive
        /// number that covers the whole span. The span is given by the row dates, or by the arrival
        /// and departure dates when the row dates are null.
        /// </summary>
        private bool CercaCameraOccupante(int progressivo, DateTime datini, DateTime datfin, int idrisorsa)
        {
            bool test = false;
            using var BRIRAFEN = new LibreriaDBContext();
            var itemg = BRIRAFEN.prenotazionirisorse
                  .FirstOrDefault(x => x.IdRisorsa == idrisorsa && x.prenotazionidettaglio.prenotazioni.Progressivo == progressivo
                      && (x.swNuovoArrivo == null || x.swNuovoArrivo == false)
                      && x.prenotazionidettaglio.prenotazioni.Stato != "CA" && x.prenotazionidettaglio.prenotazioni.Stato != "LA"
                       && x.prenotazionidettaglio.prenotazioni.Stato != "CC"
                      && ((x.DataInizio != null && x.DataInizio <= datini) || (x.DataInizio == null && x.prenotazionidettaglio.DataArrivo <= datini))
                      && ((x.DataFine != null && x.DataFine >= datfin) || (x.DataFine == null && x.prenotazionidettaglio.DataPartenza > datfin)));
            if (itemg != null) test = true;
            return test;
        }

    }
}
