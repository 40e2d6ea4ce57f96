using Libreria;
using Microsoft.EntityFrameworkCore;
using Microsoft.VisualBasic;
using Presenze.DataAccess;
using Presenze.Model;
using Presenze.Viewmodel;
using System.Collections.ObjectModel;
using System.Data;
using System.Diagnostics.Tracing;
using System.Dynamic;
using System.Text;
using System.Transactions;

namespace CalcoloCedolini.DataAccess
{
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Saves a new payslip or rewrites an existing one. For an existing payslip the previously
        /// saved detail rows are deleted first, then every child collection is rebuilt from the
        /// current in-memory data. Returns false as soon as a delete or save fails, so later steps
        /// are not run.
        /// </summary>
        internal bool SalvaDati(CalcoloCedolini.Model.Dipendenti dipendentecorrente, CalcoloCedolini.Model.Cedolini cedolinocorrente,ObservableCollection<Presenze.Model.Presenze> listapresenze)
        {
            //Questa procedura salva un nuovo cedolino o salva le modifiche di un cedolino esistente
            //Se in caso di modifica di cedolino ci sono variazioni nella struttura delle voci occorre
            //prima cancellare il precedente salvato

            int _segno=-1;

            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {

                Libreria.Model.cedolini cedolino = null;

                //Controllo se esiste un cedolino
                if (cedolinocorrente.Id != 0)
                {
                    //Se esiste un cedolino cancello le precedente variazioni e recupero il cedolino fisico
                    if (!CancellaDatiCedolino(cedolinocorrente.Id)) return false;

                    cedolino = db.cedolini.FirstOrDefault(z => z.Id == cedolinocorrente.Id);

                    Libreria.GestioneDB.CopiaProprieta(cedolinocorrente, cedolino);

                    //E' da bloccare il copia proprieta semplice per le voci per l'eventuale forzatura
                    //di anf
                    if (cedolinocorrente.swForzaturaAnf==false) cedolino.ForzaturaANF = null;

                }
                else
                {
                   //Se non cè un cedolino devo inserire il cedolino
                     cedolino = new Libreria.Model.cedolini();

                    Libreria.GestioneDB.CopiaProprieta(cedolinocorrente, cedolino);

                    //E' da bloccare il copia proprieta semplice per le voci per l'eventuale forzatura
                    //di anf 
                    if (cedolinocorrente.swForzaturaAnf==false) cedolino.ForzaturaANF = null;

                    db.cedolini.Add(cedolino);

                    // This first save is needed to get the generated Id. Later steps use it for
                    // Pratica, IdRiferimento and the attendance and advance links.
                    if (!Libreria.GestioneDB.Salvadati(db)) return false;

                    cedolinocorrente.Id = cedolino.Id;

                }

                //Salvo i record delle competenze
                if (cedolinocorrente.ValoriPaga!=null)
                {
                    foreach (var riga in cedolinocorrente.ValoriPaga)
                    {
                        var vp = new Libreria.Model.cedolinivaloripaga();
                        Libreria.GestioneDB.CopiaProprieta(riga, vp);
                        cedolino.cedolinivaloripaga.Add(vp);
                    }
                }



                //Salvo eventuali scomposizioni ed eventuali dati di calcolo dell'edilizia
                foreach (Model.Cedolinieventi evento in dipendentecorrente.ListaCedolinieventi.Where(x => x.ListaCalcoli.Count != 0 || x.CalcoloEdilizia != null))
                {
                    foreach (var calcolo in evento.ListaCalcoli)
                    {

                        var scomposizione = new Libreria.Model.cedolinieventicalcoli();
                        Libreria.GestioneDB.CopiaProprieta(calcolo, scomposizione);

                        // Each breakdown row is tied to the event it came from, not only to the
                        // payslip.
                        scomposizione.IdCedoliniEventi = evento.Id;
                        // The Id is reset so the copied row is inserted as a new record rather
                        // than matched to an existing one.
                        scomposizione.Id = 0;

                        cedolino.cedolinieventicalcoli.Add(scomposizione);

                    }

                    //Salvo anche gli eventuali dati edili del singolo evento
                    if (evento.CalcoloEdilizia!=null)
                    {
                        var calcoloedilizia = new Libreria.Model.cedolinieventiedilizia();

                        Libreria.GestioneDB.CopiaProprieta(evento.CalcoloEdilizia, calcoloedilizia);

                        // Reset for the same reason as the breakdown rows: the edilizia data is
                        // always inserted fresh.
                        calcoloedilizia.Id = 0;

                        calcoloedilizia.IdCedoliniEventi = evento.Id;

                        cedolino.cedolinieventiedilizia.Add(calcoloedilizia);
                        

                    }



                }

                // Ordine keeps the order of the body lines as shown, numbered 1, 2, 3 and so on,
                // because the rows are rebuilt on every save.
                int Progressivo = 1;
                foreach (var riga in cedolinocorrente.Vocicorpo)
                {
                    var vc = new Libreria.Model.cedolinicorpo();
                    Libreria.GestioneDB.CopiaProprieta(riga, vc);

                    vc.Id = 0;

                    //Controllo se c'è un riferimento ad una voce del sistema
                    if (riga.IdVoce != null) vc.Descrizione = null;

                    //Aggiungo anche il campo dove viene memorizzato il numero 
                    vc.Ordine = Progressivo;

                    cedolino.cedolinicorpo.Add(vc);

                    Progressivo++;

                    if ((riga.Voce?.IdBancaOre!=null) && !String.IsNullOrEmpty(riga.Voce?.BancaOreTipo))
                    {

                        //Se contiene il dato della voce di riferimento alla banca ore la registro i
                        //in cedolinibancaore
                        var bancaore = new Libreria.Model.cedolinibancaore();
                        bancaore.IdBancaOre = riga.Voce.IdBancaOre.Value;
                        // Type "I" records the multiplier as hours accrued; any other non-empty
                        // type records it as hours used.
                        if (riga.Voce.BancaOreTipo == "I") bancaore.QuotaMaturata = riga.Moltiplicatore; else bancaore.QuotaGoduta = riga.Moltiplicatore;

                        cedolino.cedolinibancaore.Add(bancaore);


                    }

                }

                foreach (var riga in cedolinocorrente.Enti)
                {
                    var ve = new Libreria.Model.cedolinienti();
                    Libreria.GestioneDB.CopiaProprieta(riga, ve);
                    ve.Id = 0;

                    cedolino.cedolinienti.Add(ve);

                }

                if (cedolinocorrente.CedoliniDmag!=null)
                {
                    foreach (var riga in cedolinocorrente.CedoliniDmag)
                    {
                        var vd = new Libreria.Model.cedolinidmag();
                        Libreria.GestioneDB.CopiaProprieta(riga, vd);
                        vd.Id = 0;

                        cedolino.cedolinidmag.Add(vd);
                    }
                }

                if (cedolinocorrente.CedoliniCommesse!=null)
                {
                    foreach (var riga in cedolinocorrente.CedoliniCommesse)
                    {
                        var vd = new Libreria.Model.cedolinicommesse();
                        Libreria.GestioneDB.CopiaProprieta(riga, vd);
                        vd.Id = 0;

                        cedolino.cedolinicommesse.Add(vd);
                    }
                }

                //Salvataggio delle rate di ratei
                foreach (Model.Rapportilavororatei rl in dipendentecorrente.ListaRatei)
                {
                    // Only instalments not yet tied to a payslip (IdCedolini 0) are added, so
                    // instalments already settled by another payslip are not written twice.
                    foreach (Model.Cedoliniratei cr in rl.Rate.Where(x=>x.IdCedolini==0))
                    {
                        var cdr = new Libreria.Model.cedoliniratei();
                        cdr.IdRapportiLavoroRatei = cr.IdRapportiLavoroRatei;
                        cdr.ImportoRata = cr.ImportoRata;

                        cedolino.cedoliniratei.Add(cdr);

                    }

                }


                // Exactly one footer row is written per payslip. Bridator values drive the instalment
                // entries below.
                Libreria.Model.cedolinipiede cp = new Libreria.Model.cedolinipiede();
                Libreria.GestioneDB.CopiaProprieta(cedolinocorrente.Piede, cp);

                cedolino.cedolinipiede.Add(cp);

                //Se ci sono valori di ritenute fiscali e detrazioni inserisco i dati nei corrctti flussi 
                //di pagamento rata
                //Agsiorno l'anticipato dell'anno precedente solo per i conguagli dicembre poichè
                //è l'unico dove i vaolri di ritenute fiscali sono rappresentativi nel cedolino
                if (cedolinocorrente.TipoCedolinoTipi=="D")
                {

                    // MeseCertificazione and MeseCompetenza are yyyymm values. For example,
                    // MeseCertificazione 202312 gives annocert 2023 and annodatiannuali 2024, and
                    // MeseCompetenza 202312 gives meseriferimento 12.
                    int annocert=(int)Math.Truncate(cedolinocorrente.MeseCertificazione / 100D);
                    int annodatiannuali = annocert + 1;
                    int meseriferimento= cedolinocorrente.MeseCompetenza % 100;

                    //Rate conguaglio
                    int numerorate = 11;
                    // The adjustment is spread over 11 instalments, or fewer when the reference
                    // month is January or February. Month 1 gives 10 instalments, month 2 gives 9,
                    // and months 3 to 12 keep 11.
                    if (meseriferimento<=2) numerorate=numerorate-meseriferimento;


                    //Determino l'anno urbano da mettere nel primo anno della rateizzazione
                    int annoinizio = annocert;
                    // The instalment flow starts the month after the reference month. For 202312
                    // the start rolls over to month 1 of 2024; for 202302 it starts in month 3 of
                    // 2023.
                    int meseinizio = meseriferimento + 1;
                    if (meseinizio > 12)
                    {
                        meseinizio = 1;
                        annoinizio = annoinizio + 1;
                    }

                    //Prima si aggiorna i dati dell'anno precedente in rapporitlavorodatiannuali
                    var annoprecedente = db.rapportilavorodatiannuali.FirstOrDefault(z => z.IdRapportoLavoro == cedolinocorrente.IdRapportoLavoro && z.Anno == annodatiannuali);
                    if (annoprecedente != null)
                    {
                        // Only non-zero amounts overwrite the stored previous-year values, so a
                        // zero or null here leaves what was already there.
                        if (!cp.ImpostaRegionaleDovuta.IsNullOrZero())
                        {
                            annoprecedente.AddizionaleRegionaleAnnoPrecedente = cp.ImpostaRegionaleDovuta;
                            annoprecedente.RateAddizionaleRegionaleAnnoPrecedente = numerorate;
                        }

                        if (!cp.ImpostaComunaleDovuta.IsNullOrZero())
                        {
                            annoprecedente.AddizionaleComunaleAnnoPrecedente = cp.ImpostaComunaleDovuta;
                            annoprecedente.RateAddizionaleComunaleAnnoPrecedente = numerorate;
                        }

                        if (!cp.BonusDL32020Dovuto.IsNullOrZero())
                        {
                            annoprecedente.BonusDL32020AnnoPrecedente = cp.BonusDL32020Dovuto;
                            // The bonus is always spread over 8 instalments, whatever the
                            // reference month.
                            annoprecedente.RateBonusDL32020AnnoPrecedente = 8;
                        }

                    }

                    if (!cp.RitenuteFiscali.IsNullOrZero())
                    {

                        Libreria.Model.rapportilavororatei rl = new Libreria.Model.rapportilavororatei();

                        rl.IdRapportoLavoro = cedolinocorrente.IdRapportoLavoro;
                        rl.Pratica = cedolinocorrente.Id.ToString();
                        rl.Descrizione = "Conguaglio fiscale " + (cp.RitenuteFiscali > 0 ? "a debito " : "a credito ") + cedolinocorrente.MeseCompetenza;
                        rl.MesiApplicazione = "N";
                        rl.Tipo = cp.RitenuteFiscali > 0 ? "D" : "B";
                        rl.Situazione = "A";
                        rl.AnnoInizio = annoinizio;
                        rl.MeseInizio = meseinizio;
                        rl.NumeroRate = 1;
                        rl.IdRiferimento = cedolinocorrente.Id;

                        // _segno is -1, so a credit (negative withholding) is stored as a positive
                        // amount. The debit or credit direction is carried by Tipo "D" or "B"
                        // instead.
                        rl.ImportoComplessivo = (decimal)(cp.RitenuteFiscali > 0 ? cp.RitenuteFiscali : cp.RitenuteFiscali * _segno);
                        rl.ImportoRata = (decimal)(cp.RitenuteFiscali > 0 ? cp.RitenuteFiscali : cp.RitenuteFiscali * _segno);

                        db.rapportilavororatei.Add(rl);
                    }

                }

                //Se ci sono valori di anticipo inserisco il dato nei corrctti flussi 
                //di pagamento rata AM
                //Prendo il dato del cedolino definito in cosa di peridoi indietro





                if (!cp.AnticipoMalattia.IsNullOrZero())
                {
                    Libreria.Model.rapportilavororatei rl = new Libreria.Model.rapportilavororatei();

                    rl.IdRapportoLavoro = cedolinocorrente.IdRapportoLavoro;
                    rl.Pratica = cedolinocorrente.Id.ToString();
                    rl.Descrizione = "Scrittura di correzione cedolino " + cedolinocorrente.MeseCompetenza;
                    rl.Tipo = "R";
                    rl.MesiApplicazione = "N";
                    rl.Situazione = "A";

                    //Mi serve con stesso anno rapportolavoro
                    rl.AnnoInizio = (short)Math.Truncate(cedolinocorrente.MeseCompetenza / 100D);
                    rl.MeseInizio = (byte)(cedolinocorrente.MeseCompetenza % 100);
                    rl.ImportoComplessivo = (decimal)cp.AnticipoMalattia;
                    rl.NumeroRate = 1;
                    rl.ImportoRata = (decimal)cp.AnticipoMalattia;
                    rl.IdRiferimento = cedolinocorrente.Id;

                    db.rapportilavororatei.Add(rl);


                }

                //ARROTONDAMENTO
                if (!cp.ArrotondamentoAttuale.IsNullOrZero())
                {
                    Libreria.Model.rapportilavororatei rl = new Libreria.Model.rapportilavororatei();

                    rl.IdRapportoLavoro = cedolinocorrente.IdRapportoLavoro;
                    rl.Pratica = cedolinocorrente.Id.ToString();
                    rl.Descrizione = "Scrittura per netto negativo" + cedolinocorrente.MeseCompetenza;
                    rl.Tipo = "E";
                    rl.MesiApplicazione = "N";
                    rl.Situazione = "A";

                    //Mi serve con stesso anno rapportolavoro
                    rl.AnnoInizio = (short)Math.Truncate(cedolinocorrente.MeseCompetenza / 100D);
                    rl.MeseInizio = (byte)(cedolinocorrente.MeseCompetenza % 100);
                    rl.ImportoComplessivo = (decimal)cp.ArrotondamentoAttuale;
                    rl.NumeroRate = 1;
                    rl.ImportoRata = (decimal)cp.ArrotondamentoAttuale;
                    rl.IdRiferimento = cedolinocorrente.Id;

                    db.rapportilavororatei.Add(rl);


                }


                //SAlvataggio dati Tfr
                if (cedolinocorrente.DatiTfr != null)
                {
                    Libreria.Model.cedolinitfr ct = new Libreria.Model.cedolinitfr();
                    Libreria.GestioneDB.CopiaProprieta(cedolinocorrente.DatiTfr, ct);
                    cedolino.cedolinitfr.Add(ct);

                }


                //Scrivo il legame Presenze <--> Cedolino
                foreach (var record in listapresenze)
                {
                    // Attendance records no longer in the database are skipped silently.
                    var record1 = db.presenze.FirstOrDefault(z => z.Id == record.Id);
                    if (record1 != null) record1.IdCedolini = cedolinocorrente.Id;

                    //Se ho dei dati di gestione codici dei singoli record allora li devo sostituire sulla base

                    foreach (Presenze.Model.PresenzeGestioneCodici recordpgc in record.PresenzeGestioneCodici)
                    {
                        //seè già stato medificato la cancellazione ha rilasciato il collegamento a cedolini
                        //quindi devo reimpostarlo
                        if (recordpgc.Id != 0)
                        {
                            // These records lost their payslip link when the previous data was
                            // deleted, so the link is set again here.
                            record1 = db.presenze.FirstOrDefault(z => z.Id == recordpgc.Id);
                            if (record1 != null) record1.IdCedolini = cedolinocorrente.Id;
                        }
                    }

                }

                //Se ci sono giornate AGRICOLE inserisco i dati dei giorni trovati
                //Saranno dati certi perchè per ogni singolo gestione agricoltura 
                //ci sarà del generatore di cedolino automatico il richiamo a scrivere quel dato
                if (InfoGlobali.LicenzaUso == "311")
                {
                    var rlvar = db.rapportilavorovarianti.FirstOrDefault(z => z.Id == cedolinocorrente.IdRapportoLavoroVarianti);
                    if (rlvar != null && rlvar.giorniagricoli!=null)
                    {
                        int annoga = (int)Math.Truncate(cedolinocorrente.MeseCompetenza / 100D);
                        int mesega = (int)(cedolinocorrente.MeseCompetenza % 100);

                        var ga = rlvar.giorniagricoli.FirstOrDefault(z => z.Anno == annoga && z.Mese == mesega);

                        if (ga!=null && cedolinocorrente.GiorniLavorati!=null)
                        {
                            // The cast to byte assumes the worked days fit in 0 to 255.
                            ga.GiorniDmag=(byte)cedolinocorrente.GiorniLavorati; 
                        }

                    }


                }


                //Gestione delle voci escluse a livello di tariffa e similari
                if (cedolinocorrente.ListaVociEscluse!=null)
                {
                    foreach (CalcoloCedolini.Model.Cedolinivociescluse riga in cedolinocorrente.ListaVociEscluse)
                      {
                        Libreria.Model.cedolinivociescluse v = new Libreria.Model.cedolinivociescluse();
                        Libreria.GestioneDB.CopiaProprieta(riga,v);
                        v.Id = 0;
                        cedolino.cedolinivociescluse.Add(v);


                    }


                }


                //Scrivo il legame dei dati ANF con il cedolino
                foreach (var item in cedolinocorrente.ListaAnf.Where(x => x.Tipo == "C"))
                {
                   // ANF rows of type "C" are inserted as new rows under this payslip.
                   Libreria.Model.cedolinianf anf = new Libreria.Model.cedolinianf();
                    Libreria.GestioneDB.CopiaProprieta(item, anf);
                    cedolino.cedolinianf.Add(anf);
                }

                foreach (var item in cedolinocorrente.ListaAnf.Where(x => x.Tipo == "A"))
                {
                    // ANF rows of type "A" already exist and are only relinked. First throws if
                    // the row is missing.
                    Libreria.Model.cedolinianf anf = db.cedolinianf.First(x => x.Id == item.Id);
                    anf.IdCedolini = cedolinocorrente.Id;

                }


                // A single save commits all the child rows and instalment entries added above
                // together.
                if (!Libreria.GestioneDB.Salvadati(db)) return false;

                // Covers the case where the Id was not yet set when the parent row was inserted.
                if (cedolinocorrente.Id==0) cedolinocorrente.Id = cedolino.Id;

                //CONTROLLI PER GESTIONE ACCONTI

                foreach (CalcoloCedolini.Model.Acconticedolini record in dipendentecorrente.ListaAcconti)
                {

                    // Links advances that are either unassigned or already tied to this payslip.
                    // Advances belonging to another payslip are left untouched.
                    if (record.IdCedolini==null || record.IdCedolini==cedolinocorrente.Id)
                    {

                        var record1 = db.acconticedolini.FirstOrDefault(x => x.Id == record.Id);
                        // The code assumes the advance still exists, since record1 is used without
                        // a null check.
                        record1.IdCedolini = cedolinocorrente.Id;
                        // Each advance is saved on bridator own, and the result of this save is not
                        // checked.
                        Libreria.GestioneDB.Salvadati(db);

                    }
                }


            }


            return true;


        }


        /// <summary>
        /// Procedura che cancella un cedolino fissato
        /// </summary>
        /// <param name="cedolinocorrente"></param>
        /// <returns></returns>
        public bool CancellaCedolino(Model.Cedolini cedolinocorrente)
        {


            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {

                // The dependent detail rows are deleted first, in a separate context, before the
                // payslip row itself is removed.
                if (!CancellaDatiCedolino(cedolinocorrente.Id)) return false;


                //CANCELLO IL CEDOLINO PRECEDENTEMENTE SALVATO
                var cedolinoprecedente = db.cedolini.FirstOrDefault(z => z.Id == cedolinocorrente.Id);

                if (cedolinoprecedente!=null)
                {
                    //Evento cancellazione cedolino 
                    db.Remove(cedolinoprecedente);


                    //Scrivo registro evento nel caso la cancellazione sia effettiva
                    if (cedolinoprecedente.Id != 0)
                    {

                        // This query still finds the row, because the removal is not committed
                        // until the save below. First throws if the row is not found.
                        var cedolinonuovo = db.cedolini.Where(cedolini => cedolini.Id == cedolinoprecedente.Id)
                                               .Select(cedolini => new
                                               {
                                                   MeseCompetenza = cedolini.cedolinitipi.MeseCompetenza,//Campo 0
                                                   Dipendente =cedolini.rapportilavorovarianti.rapportilavoro.anagrafica.RagionprineVane,//Campo 1
                                                   Azienda=cedolini.rapportilavorovarianti.rapportilavoro.aziende.anagrafica.RagionprineVane,//Campo 2
                                               }).First();

                    StringBuilder Messaggio = new StringBuilder(DateTime.Now.ToString() + " Cancellazione cedolino ");
                    Messaggio.Append("mese competenza " + cedolinonuovo.MeseCompetenza.ToString());
                    Messaggio.Append(" dipendente " + cedolinonuovo.Dipendente);
                    Messaggio.Append(" azienda " + cedolinonuovo.Azienda);
                    Messaggio.Append(" operatore " + InfoGlobali.DescrizioneUtente);
                    Messaggio.Append(" sul terminale " + InfoGlobali.NomeTerminale);

                    // The log entry is written before the removal is saved, so it does not depend
                    // on the save's outcome.
                    Varie.RegistraLogOperazione("cassa",Messaggio.ToString());

                    }



                    // Commits the removal of the payslip row. A false result is passed back to the
                    // caller.
                    if (!Libreria.GestioneDB.Salvadati(db)) return false;

                }

            }

            return true;

        }



    }
}
