using System;
using System.Collections.Generic;
using System.Linq;
using Libreria;
using System.Collections.ObjectModel;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Uniemens.Tipi;
using Uniemens.Model;
using Libreria.Model.ExtendedEntity;

namespace Uniemens.DataAccess
{
    public partial class UniemensProvider
    {

        /// <summary>
        /// Loads the CIG rows for one company report, each with a readable label for bridator Tipo code.
        /// Returns an empty collection when none match.
        /// </summary>
        private ObservableCollection<Uniemenscigazienda> CaricaUniemensCIGAzienda(int iduniemensazienda)
        {
            ObservableCollection<Uniemenscigazienda> LUniemenscigazienda = new ObservableCollection<Uniemenscigazienda>();
            using (var dbContext = new LibreriaDBContext())
            {
                foreach (uniemenscigazienda record in dbContext.uniemenscigazienda.Where(z => z.IdUniemensAzienda == iduniemensazienda))
                {
                    Uniemenscigazienda Rcordmodel = new Uniemenscigazienda();
                    GestioneDB.CopiaProprieta(record,Rcordmodel);
                    // Codes other than O, S, D and C leave DescrizioneTipo unset.
                    switch (Rcordmodel.Tipo)
                    {
                        case "O":
                            Rcordmodel.DescrizioneTipo = "Ordinaria";
                            break;
                        case "S":
                            Rcordmodel.DescrizioneTipo = "Straordinaria";
                            break;
                        case "D":
                            Rcordmodel.DescrizioneTipo = "Deroga";
                            break;
                        case "C":
                            Rcordmodel.DescrizioneTipo = "Solidaretà";
                            break;
                    }

                    LUniemenscigazienda.Add(Rcordmodel);
                }
            }
            return LUniemenscigazienda;
        }



        private ObservableCollection<Uniemenspaposizione> CaricaUniemensPaPosizioni(int idaziendaenti, Int16 anno, byte mese)
        {
            ObservableCollection<Uniemenspaposizione> LUniemenspaposizione = new ObservableCollection<Uniemenspaposizione>();
            using (var dbContext = new LibreriaDBContext())
            {
                // Allow 120 seconds, because the query joins positions with their entity for a
                // whole month.
                dbContext.Database.SetCommandTimeout(120);
                var recordFind = dbContext.uniemenspaposizione.Include("aziendeenti").Where(z => z.IdAziendeEnti  == idaziendaenti && z.Anno == anno && z.Mese == mese);
                foreach (uniemenspaposizione record in recordFind)
                {
                    Uniemenspaposizione Rcordmodel = new Uniemenspaposizione();
                    GestioneDB.CopiaProprieta(record,Rcordmodel);
                    // Cida comes from the included aziendeenti row, so that Include is required;
                    // without it this line would fail on a null navigation.
                    Rcordmodel.Cida = record.aziendeenti.DACida;
                    // Only "1" maps to OTD; any other value, including null or empty, shows as
                    // OTI.
                    Rcordmodel.TipoManodoperaEstesa = record.TipoManodopera=="1"? "OTD": "OTI";
                    // The employee list starts empty here; this method never fills it.
                    Rcordmodel.ListaUniemenspadipendenti = new ObservableCollection<Uniemenspadipendenti>();
                    
                    LUniemenspaposizione.Add(Rcordmodel);
                }



            }
            return LUniemenspaposizione;
        }





        private ObservableCollection<Uniemenspaposizione> CaricaUniemensPosAgri(short anno, byte mese,int? idazienda)
        {
            ObservableCollection<Uniemenspaposizione> LUniemenspaposizione = new ObservableCollection<Uniemenspaposizione>();
            using (var dbContext = new LibreriaDBContext())
            {
                dbContext.Database.SetCommandTimeout(120);
                // Unlike CaricaUniemensPaPosizioni, this loads positions for all entities in the
                // given month and also fills employees, pay and events.
                var recordFind = dbContext.uniemenspaposizione.Include("aziendeenti").Where(z => z.Anno == anno && z.Mese == mese);
               
                foreach (uniemenspaposizione record in recordFind)
                {
                    // The company filter is applied in memory after all positions for the month
                    // are loaded; a null idazienda keeps every company.
                    if (idazienda!=null && record.aziendeenti.IdAziende != idazienda)continue;
                    
                    Uniemenspaposizione Rcordmodel = new Uniemenspaposizione();
                    GestioneDB.CopiaProprieta(record, Rcordmodel);
                    Rcordmodel.ListaUniemenspadipendenti = new ObservableCollection<Uniemenspadipendenti>();

                    LUniemenspaposizione.Add(Rcordmodel);
                }

                //Carico Dipendenti
                foreach (var record in LUniemenspaposizione)
                {
                    var recordFinddip = dbContext.uniemenspadipendenti.Include("uniemenspadipendentiretribuzione")
                        .Include("uniemenspadipendentiretribuzione.uniemenspadipendentiretribuzioneeventi").Where(z => z.IdUniemenspaposizione == record.Id);
                    // The join keeps only registry entries where both surname and first name are
                    // set. Employees with no such match get null names below instead of being
                    // dropped.
                    var recordjoin = from c in recordFinddip
                                     join anag in dbContext.anagrafica on c.CodiceFiscale equals anag.CodiceFiscale
                                     where anag.Cognome != null && anag.Nome != null
                                     select new { c.Id, anag.Cognome, anag.Nome };
                    // This is materialised once, so each employee is looked up in memory rather
                    // than with one query per employee.
                    var recordjointolist  = recordjoin.ToList();
                    foreach (var recorddip in recordFinddip)
                    {
                        var Rcordmodeldip = new Uniemenspadipendenti();
                        GestioneDB.CopiaProprieta(recorddip, Rcordmodeldip);
                        // If the same tax code appears in the registry more than once, the join
                        // gives several rows per Id, and the first one wins.
                        var recordanagdip = recordjointolist.FirstOrDefault(z => z.Id == recorddip.Id);
                        Rcordmodeldip.Cognome = recordanagdip?.Cognome;
                        Rcordmodeldip.Nome = recordanagdip?.Nome;

                        Rcordmodeldip.ListaUniemenspadipendentiretribuzione = new ObservableCollection<Uniemenspadipendentiretribuzione>();
                        foreach (var recorddipretrib in recorddip.uniemenspadipendentiretribuzione)
                        {
                            var Rcordmodeldipretrib = new Uniemenspadipendentiretribuzione();
                            GestioneDB.CopiaProprieta(recorddipretrib, Rcordmodeldipretrib);
                            Rcordmodeldip.ListaUniemenspadipendentiretribuzione.Add(Rcordmodeldipretrib);
                            Rcordmodeldipretrib.ListaUniemenspadipendentiretribuzioneeventi = new ObservableCollection<Uniemenspadipendentiretribuzioneeventi>();
                            foreach (var recorddipretribeventi in recorddipretrib.uniemenspadipendentiretribuzioneeventi)
                            {
                                var Rcordmodeldipretribeventi = new Uniemenspadipendentiretribuzioneeventi();
                                GestioneDB.CopiaProprieta(recorddipretribeventi, Rcordmodeldipretribeventi);
                                Rcordmodeldipretrib.ListaUniemenspadipendentiretribuzioneeventi.Add(Rcordmodeldipretribeventi);
                            }
                        }

                        record.ListaUniemenspadipendenti.Add(Rcordmodeldip);
                    }
                    
                }

              

                //dati cartellini
                
                cedolinieventi rcordfind;
                foreach (var record in LUniemenspaposizione)
                {
                    foreach (var recorddip in record.ListaUniemenspadipendenti)
                    {
                        foreach (var recorddiprb in recorddip.ListaUniemenspadipendentiretribuzione)
                        {
                            foreach (var recorddipretribeventi in recorddiprb.ListaUniemenspadipendentiretribuzioneeventi)
                            {
                                // Events with a null or zero IdCedolinieventi have no linked
                                // pay-slip event, so their CISOA fields stay as copied from the
                                // report row.
                                if(!recorddipretribeventi.IdCedolinieventi.IsNullOrZero())
                                {
                                    // This is one query per linked event, run against the same
                                    // context before it is disposed; the loop must stay inside the
                                    // using block.
                                    rcordfind = dbContext.cedolinieventi.FirstOrDefault(z => z.Id == recorddipretribeventi.IdCedolinieventi);
                                    if (rcordfind != null)
                                    {
                                        recorddipretribeventi.CISOANumProt = rcordfind.CISOANumProt;
                                        recorddipretribeventi.CISOANumAut = rcordfind.CISOANumAut;
                                        recorddipretribeventi.CISOARetrGiornMP = rcordfind.CISOARetrGiornMP;
                                        recorddipretribeventi.CISOANumGiornLavMP = rcordfind.CISOANumGiornLavMP;
                                        recorddipretribeventi.CISOATipoRetrLav = rcordfind.CISOATipoRetrLav;
                                    }
                                }
                            }
                        }
                    }
                }
            }

            return LUniemenspaposizione;
        }





   


        /// <summary>
        /// Returns the cached list held by the provider; nothing is read from the database here.
        /// </summary>
        public ObservableCollection<Studio> GetStudio()
        {
          return LStudio;
        }

        public Uniemensazienda GetUniemensAzienda(int idaziendeattivita, short anno, byte mese)
        {
            return CaricaUniemensAzienda(idaziendeattivita, anno, mese);

        }


        public ObservableCollection<Uniemensdipendenti> GetDipendenti(int idaziendaenti, DateTime iniziomese, bool swCollaboratori)
        {
            return CaricaDipendenti(idaziendaenti, iniziomese, swCollaboratori);
        }

        /// <summary>
        /// Returns the cached DM code list held by the provider.
        /// </summary>
        public ObservableCollection<Codicidm> GetCodiciDM()
        {
            return LCodiciDM;
        }
        public ObservableCollection<Uniemensdipendenti> GetUniemensDipendenti(int idaziendaenti, short anno, byte mese, bool swuniemenssr41)
        {
            return CaricaUniemensDipendenti(idaziendaenti, anno, mese, swuniemenssr41);
        }
        


        public ObservableCollection<Uniemensdipendenti> GetUniemensDipendentiCompleto(int idaziendaenti, short anno, byte mese)
        {
            return CaricaUniemensDipendentiCompleto(idaziendaenti, anno, mese);
        }
        public Uniemensdipendenti GetUniemensDipendente(Uniemensdipendenti uniemensdip)
        {
            return CaricaUniemensDipendente(uniemensdip);
        }
        public ObservableCollection<Uniemenstag> GetUniemensTag(int tipoindice, int idfiltro, short tipo)
        {
            return CaricaUniemensTag(tipoindice,idfiltro,tipo);
        }
         public ObservableCollection<Uniemenstag> GetUniemensTag(int tipoindice, int idfiltro)
        {
            return CaricaUniemensTag(tipoindice,idfiltro);
        }
        public ObservableCollection<string> GetAnnomeseUniemensdipCIG(int iduniemensdipendenti)
        {
            return CaricaAnnomeseUniemensdipCIG(iduniemensdipendenti);

        }
        

        


        


        public ObservableCollection<Uniemenssettimane> GetUniemensSettimane(int iduniemensdipendente)
        {
            return CaricaUniemensSettimaneDipendente(iduniemensdipendente);
        }

        public ObservableCollection<Uniemensgiorno> GetUniemensGiorno(int iduniemensdipendente)
        {
            return CaricaUniemensGiornoDipendente(iduniemensdipendente);
        }

         public ObservableCollection<Uniemenscig> GetUniemensCIG(int iduniemensdip, string annomese)
        {
            return CaricaUniemensCIG(iduniemensdip,annomese);
        }

        public ObservableCollection<Uniemensvariazioni> GetUniemensVariazioni(int iduniemensdipendente)
        {
            return CaricaUniemensVariazioni(iduniemensdipendente);
        }


        public  ObservableCollection<Uniemensmeseprec> GetListaUniemensMesePrec(int iduniemensdipendente)
        {
            return CaricaUniemensMesePrec(iduniemensdipendente);
        }


        public ObservableCollection<Uniemenssettimane> GetUniemensSettimaneMesePrec(int iduniemensmeseprec)
        {
            return CaricaUniemensSettimaneMPDipendente(iduniemensmeseprec);
        }
        public ObservableCollection<Uniemensautorizcig> GetUniemensAutorizCIG(int iduniemensdipendenti, string causale)
        {
            return CaricaUniemensAutorizCIG(iduniemensdipendenti,causale);
        }



        public ObservableCollection<Uniemens.Model.Uniemens> GetUniemens(short anno, byte mese, int? idazienda, bool swuniemenscig)
        {
            return CaricaUniemens(anno, mese, idazienda, swuniemenscig);
        }


        public ObservableCollection<Uniemenscollaboratori> GetUniemensCollaboratori(int idazienda, short anno, byte mese)
        {
            return CaricaUniemensCollaboratori(idazienda, anno, mese);
        }
        public ObservableCollection<UniemensINPDAP> GetUniemensINPDAP(int idaziendeenti, short anno, byte mese)
        {
            return CaricaUniemensINPDAP(idaziendeenti, anno, mese);
        }
        public ObservableCollection<Uniemenspaposizione> GetUniemensPaPosizioni(int idaziendaenti, short anno, byte mese)
        {
            return CaricaUniemensPaPosizioni(idaziendaenti, anno, mese);
        }
        public ObservableCollection<Uniemenspaposizione> GetUniemensPosAgri(short anno, byte mese, int? idazienda)
        {
            return CaricaUniemensPosAgri(anno, mese, idazienda);
        }



        #region Collaboratori
        /// <summary>
        /// Inserts a new row when no row has this Id, including Id 0; otherwise it updates the
        /// existing row. The generated or existing Id is then written back to the model.
        /// </summary>
        public void AggiornaUniemensdip(Uniemensdipendenti TUniemensdipendenti)
        {
            using (var dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                var recordFind = dbContext.uniemensdipendenti.FirstOrDefault(z => z.Id == TUniemensdipendenti.Id);
                if (recordFind == null)
                {
                    recordFind = new uniemensdipendenti();
                    dbContext.uniemensdipendenti.Add(recordFind);
                }

                GestioneDB.CopiaProprieta(TUniemensdipendenti, recordFind);

                dbContext.SaveChanges();

                // After SaveChanges, recordFind.Id holds the key assigned on insert, so callers
                // can go on using the same model object.
                TUniemensdipendenti.Id = recordFind.Id;
            }

        }
        #endregion

        #region Delete
        /// <summary>
        /// Deletes an employee's report row together with all bridator dependent rows: CIG
        /// authorisations, CIG, previous-month records and their weeks, weeks, tags, variations,
        /// and days with their details.
        /// </summary>
        public void CancellaUniemensdip(Uniemensdipendenti TUniemensdipendenti)
        {
            using (var dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                var recordsAutorizcig = dbContext.uniemensautorizcig.Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordsAutorizcig)
                    dbContext.Remove(record);


                var recordsCig = dbContext.uniemenscig.Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordsCig)
                    dbContext.Remove(record);


                // Weeks belonging to a previous-month record are removed before that record, so no
                // week row is left pointing at a removed previous-month row.
                var recordsmeseprec = dbContext.uniemensmeseprec.Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordsmeseprec)
                {
                    var recordSetmprec = dbContext.uniemenssettimane.Where(z => z.IdUniemensmeseprec == record.Id);
                    foreach (var recorddet in recordSetmprec)
                        dbContext.Remove(recorddet);

                    dbContext.Remove(record);

                }

                // These are the employee's own weeks, matched by IdUniemensdipendenti; weeks
                // linked only through a previous-month record were handled in the loop above.
                var recordsSettimane = dbContext.uniemenssettimane.Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordsSettimane)
                    dbContext.Remove(record);


                var recordstag = dbContext.uniemenstag.Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordstag)
                    dbContext.Remove(record);


                var recordsvariazioni = dbContext.uniemensvariazioni.Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordsvariazioni)
                    dbContext.Remove(record);


                // Day details are loaded with each day and removed before their parent day row.
                var recordsgiorno = dbContext.uniemensgiorno.Include("uniemensgiornodettaglio").Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordsgiorno)
                {
                    foreach (var recorddet in record.uniemensgiornodettaglio)
                        dbContext.Remove(recorddet);

                    dbContext.Remove(record);

                }

                //record da cancellare
                var recordsDip = dbContext.uniemensdipendenti.FirstOrDefault(z => z.Id == TUniemensdipendenti.Id);
                // SaveChanges runs only when the employee row exists. If it is not found, the
                // dependent rows marked above are never saved and nothing is deleted.
                if (recordsDip != null)
                {
                    dbContext.Remove(recordsDip);
                    dbContext.SaveChanges();
                }
            }
        }
        #endregion
    }
}
