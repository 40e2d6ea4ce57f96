/*
 * Reads and writes front-office cash, charge and customer records through a new LibreriaDBContext
 * opened and disposed inside each call. Read methods copy entity rows into new model objects with
 * GestioneDB.CopiaProprieta, so callers get plain models rather than context-tracked entities.
 * Lookups by a null or zero id skip the database and return a blank model. Insert methods do the
 * reverse: they copy the model into a new entity, save through GestioneDB.Salvadati, then write
 * the generated Id back into the caller's object.
 */
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using System.Linq.Expressions;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using AcquisizioneFrontOffice.Model;
using Libreria.PartiteAperte;

namespace AcquisizioneFrontOffice.DataAccess
{
   public partial class AcquisizioneFrontOfficeProvider
    {
        /// <summary>
        /// Finds the first cassa row with the given fiscal number, then every addebiti row on that
        /// cassa Id, each paired with its gestionepuntiaddebito row. If no cassa row matches, the
        /// collection comes back empty.
        /// </summary>
        public ObservableCollection<Addebiti> LeggiAddebitiAnnullato(string numerofiscaleannullato)
        {
            ObservableCollection<Addebiti> addebitiCollection = new ObservableCollection<Addebiti>();
            using (var ctx = new LibreriaDBContext())
            {
                var cassa = ctx.cassa.FirstOrDefault(x => x.NumeroFiscale == numerofiscaleannullato);
                if (cassa != null)
                {
                    //un cassa.Id = a più fiscali
                    var query = from Taddebiti in ctx.addebiti
                                where Taddebiti.IdCassa == cassa.Id
                                select new { addebito = Taddebiti, gpa = ctx.gestionepuntiaddebito.FirstOrDefault(Tgpa => Tgpa.Id == Taddebiti.IdGestionePuntiAddebito) };
                    foreach (var v in query)
                    {
                        Addebiti temp = new Addebiti();
                        Libreria.GestioneDB.CopiaProprieta(v.addebito, temp);
                        // Each charge is returned with its sign flipped: a Valore of 12.50 comes
                        // back as -12.50.
                        temp.Valore = temp.Valore * -1;
                        // Pasto is set only when the linked gestionepuntiaddebito row exists;
                        // otherwise it keeps whatever CopiaProprieta put there.
                        if (v.gpa != null) temp.Pasto = v.gpa.Pasto;
                        addebitiCollection.Add(temp);
                    }
                }
            } //Disposes the context
            return addebitiCollection;
        }
        /// <summary>
        /// Takes IdPrenotazioniComponenti from the first addebito of each cassa row with this
        /// fiscal number; when several rows match, the last one that has an addebito wins. A second
        /// context then follows that component to its booking's Stato. The result is an empty
        /// string when no component id is found or it is zero.
        /// </summary>
        internal string LeggiRFAnnullato(string numerofiscaleannullato)
        {
            int? idcomponente = null;
            string tempRF = String.Empty;
            using (var ctx = new LibreriaDBContext())
            {
                var query = from Tcassa in ctx.cassa
                            where Tcassa.NumeroFiscale == numerofiscaleannullato
                            select new { addebito = ctx.addebiti.FirstOrDefault(addebito => addebito.IdCassa == Tcassa.Id) };
                foreach (var v in query)
                {
                    if (v.addebito != null) idcomponente = v.addebito.IdPrenotazioniComponenti;
                }
            }
            if (!FunzioniNumeriche.IsNullOrZero(idcomponente))
            {
                using (var ctx = new LibreriaDBContext())
                {
                    var rfcomponente = from Tcomp in ctx.prenotazionicomponenti
                                       where Tcomp.Id == idcomponente
                                       select new { Stato = Tcomp.prenotazionidettaglio.prenotazioni.Stato };
                    // First throws InvalidOperationException when no prenotazionicomponenti row
                    // has this id.
                    if (rfcomponente != null) tempRF = rfcomponente.First().Stato;
                }
            }
            return tempRF;
        }

        /// <summary>
        /// First throws when no cassa row has this id, so the caller must pass an existing one.
        /// </summary>
        internal string LeggiTipoDocumento(int id)
        {
            string tempLegenda = string.Empty;
            using (var ctx = new LibreriaDBContext())
            {
                var cassa = (from Tcassa in ctx.cassa
                             where Tcassa.Id == id
                             select Tcassa).First();
                tempLegenda = cassa.TipoDocumento;
            }
            return tempLegenda;
        }



        /// <summary>
        /// A null or zero id returns a blank Anagrafica; any other id must exist, or First throws.
        /// </summary>
        internal Anagrafica LeggiAnagrafica(int? idana)
        {
            Anagrafica ana = new Anagrafica();
            if (!FunzioniNumeriche.IsNullOrZero(idana))
            {
                using (var ctx = new LibreriaDBContext())
                {
                    var tempana = (from x in ctx.anagrafica where x.Id == idana select x).First();
                    Libreria.GestioneDB.CopiaProprieta(tempana, ana);
                }
            }
            return ana;
        }

        /// <summary>
        /// Same pattern as LeggiAnagrafica, keyed on the clifor Id.
        /// </summary>
        internal Clifor LeggiClifor(int? idcli)
        {
            Clifor clifor = new Clifor();
            if (!FunzioniNumeriche.IsNullOrZero(idcli))
            {
                using (var ctx = new LibreriaDBContext())
                {
                    var tempclifor = (from x in ctx.clifor where x.Id == idcli select x).First();
                    Libreria.GestioneDB.CopiaProprieta(tempclifor, clifor);
                }
            }
            return clifor;
        }

        /// <summary>
        /// Matches on IdAnagrafica rather than Id and uses FirstOrDefault, so a missing customer
        /// gives a blank Clifor instead of an exception. If several match, only the first is
        /// returned.
        /// </summary>
        internal Clifor LeggiCliforAnagrafica(int? idana)
        {
            Clifor clifor = new Clifor();
            if (!FunzioniNumeriche.IsNullOrZero(idana))
            {
                using (var ctx = new LibreriaDBContext())
                {
                    var tempclifor = (from x in ctx.clifor where x.IdAnagrafica == idana select x).FirstOrDefault();
                    if (tempclifor != null) Libreria.GestioneDB.CopiaProprieta(tempclifor, clifor);
                }
            }
            return clifor;
        }

        /// <summary>
        /// Copies every partiteincassi row of the given cassa into new models; if there are none,
        /// the collection is empty.
        /// </summary>
        internal ObservableCollection<Libreria.PartiteAperte.Partiteincassi> LeggiPartiteIncassi(int idcassa)
        {
            ObservableCollection<Libreria.PartiteAperte.Partiteincassi> aai = new ObservableCollection<Libreria.PartiteAperte.Partiteincassi>();
            using (var ctx = new LibreriaDBContext())
            {
                var incassi = from Tincasso in ctx.partiteincassi
                              where Tincasso.IdCassa == idcassa
                              select new { incasso = Tincasso };
                foreach (var v in incassi)
                {
                    Partiteincassi temp = new Partiteincassi();
                    Libreria.GestioneDB.CopiaProprieta(v.incasso, temp);
                    aai.Add(temp);
                }
            }
            return aai;
        }

        internal void InsertClifor(Clifor itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var tempClifor = new Libreria.Model.clifor();
                Libreria.GestioneDB.CopiaProprieta(itemdarec, tempClifor);
                // Set after the copy, so it overrides whatever value the model carried.
                tempClifor.swInvioDatiFatture = true;
                ctx.clifor.Add(tempClifor);
                Libreria.GestioneDB.Salvadati(ctx);
                // The database-generated key exists only after the save, which is why the Id is
                // read back at this point.
                itemdarec.Id = tempClifor.Id;
            }
        }

        /// <summary>
        /// Same insert pattern as InsertClifor, without any extra flag set.
        /// </summary>
        internal void InsertAnagrafica(Anagrafica itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var tempAnagrafica = new Libreria.Model.anagrafica();
                Libreria.GestioneDB.CopiaProprieta(itemdarec, tempAnagrafica);
                ctx.anagrafica.Add(tempAnagrafica);
                Libreria.GestioneDB.Salvadati(ctx);
                itemdarec.Id = tempAnagrafica.Id;
            }
        }
    }
}
