/*
 * Manages debit cards and the people they belong to, through a new LibreriaDBContext in each
 * method that reads or writes. It can deactivate a card and, when given a current cash document,
 * save a copy of that document. The copy is paid in cash for its full total and drawn against the
 * deposits of bills linked to the card. Other methods find the recipient of a booking or
 * component, update that person's email or mobile number, read active ("A") cards by code or by
 * component, and move a card and its unbilled charges to another component.
 */
using CarteAddebito.Model;
using Libreria.DataContext;
using System;
using System.Linq;


namespace CarteAddebito.DataAccess;

public partial class CarteAddebitoProvider
{

    /// <summary>
    /// The card is set to "D" with time and user and saved before any cash work, so the
    /// deactivation stays stored even if the later steps fail. An id that is not found does
    /// nothing.
    /// </summary>
    internal void DisattivaCarta( Carteaddebito carta, Cassa cassacorrente )
    {
        using ( Libreria.DataContext.LibreriaDBContext db = new() )
        {
            var Tcarta = db.carteaddebito.FirstOrDefault( x => x.Id == carta.Id );
            if ( Tcarta == null )
                return;

            Tcarta.Stato= "D";
            Tcarta.DataOraDisattivazione = DateTime.Now;
            Tcarta.UtenteDisattivazione = Libreria.InfoGlobali.CodiceUtente;
            db.SaveChanges();

            if ( cassacorrente !=null )
            {
                // The cash step needs a payment type with swContanti set, because its Id is read
                // without a null check.
                var tipoincasso = db.tipiincassi.FirstOrDefault( x => x.swContanti == true );
            
                // Deposits are the cassaacconti rows of bills linked to this card; each carries
                // bridator original Importo and the sum of what earlier bill details already drew from
                // it.
                var consumiprenotazione = db.cassaacconti.Where( Tacc => Tacc.cassa.IdCarta== carta.Id ) 
                    .Select( Tacc => new { acconto = Tacc, utilizzi = Tacc.cassadettaglio.Sum( x => x.Valore ) } );

                // T copies the current document's properties and gets one payment of its whole
                // TotaleDocumento as cash. The document's TotaleDocumento must not be null.
                Libreria.Model.cassa T = new();
                Libreria.GestioneDB.CopiaProprieta( cassacorrente, T );
                Libreria.Model.cassaincassi cassaIncasso= new();
                cassaIncasso.IdTipoIncasso= tipoincasso.Id;
                cassaIncasso.Valore= T.TotaleDocumento.Value;
                T.cassaincassi.Add( cassaIncasso );
                
                // totalefattura is the amount still to be covered by deposits, and it drops after
                // each detail is added.
                var totalefattura = cassacorrente.TotaleDocumento.Value;
                foreach ( var acconto in consumiprenotazione )
                {
                    // What is still usable from a deposit: Importo minus the sum of bridator details,
                    // with the sum turned to decimal so a deposit with no details counts as zero
                    // used. Example: 100 paid, 30 used gives 70.
                    decimal disponibile = acconto.acconto.Importo - Libreria.FunzioniNumeriche.ToDecimal(acconto.utilizzi);

                    if ( disponibile > 0 ) 
                    {
                        Libreria.Model.cassadettaglio cassadettaglio = new();
                        cassadettaglio.IdCassaAcconti= acconto.acconto.Id;
                        cassadettaglio.cassa = T;
                        
                        // Each detail takes the smaller of what is left and what the deposit has.
                        // Example: a total of 150 with deposits of 70 and 100 gives details of 70
                        // and then 80. Once nothing is left, any later deposit with money still
                        // available gets a detail of 0.
                        if  ( totalefattura > disponibile )
                            cassadettaglio.Valore = disponibile;
                        else
                            cassadettaglio.Valore = totalefattura;
                        
                        totalefattura = totalefattura - cassadettaglio.Valore.Value;

                        T.cassadettaglio.Add( cassadettaglio );
                    }
                }
            
                // Adding T also stages its payment and details, so one SaveChanges inserts all of
                // them together.
                db.cassa.Add( T );
                db.SaveChanges();
            }
        }
    }


    /// <summary>
    /// Only DataFine is copied from the passed card, and an id that is not found does nothing.
    /// </summary>
    internal void AggiornaDataCarta( CarteAddebito.Model.Carteaddebito carta )
    {
        using ( Libreria.DataContext.LibreriaDBContext db = new() )
        {
            var Tcarta = db.carteaddebito.FirstOrDefault( x => x.Id == carta.Id );
            if ( Tcarta == null )
                return;

            Tcarta.DataFine = carta.DataFine;
            db.SaveChanges();
        }

    }

    /// <summary>
    /// The number is read as a booking Progressivo, not as a component Id.
    /// </summary>
    public Destinatari GetDestinatario( int progressivoprenotazione )
    {
        return GetDestinatario( progressivoprenotazione,false );
    }


    /// <summary>
    /// If swcomponente is false, the number is matched to the booking Progressivo, and the
    /// component with the lowest Id among that booking's components is used. If it is true, the
    /// number is matched to a component Id. The method returns null when nothing matches.
    /// </summary>
    public Destinatari GetDestinatario( int progressivoprenotazione, bool swcomponente )
    {

        Destinatari destinatari = null;
        using ( Libreria.DataContext.LibreriaDBContext db = new() )
        {

            //campo di ricera sulla componente della prenotazione
            var componenti = db.prenotazionicomponenti
                .Where( Tcomp => swcomponente==false && Tcomp.prenotazionidettaglio.prenotazioni.Progressivo == progressivoprenotazione
                    || swcomponente == true && Tcomp.Id == progressivoprenotazione  )
            .OrderBy( Tcomp =>Tcomp.Id)
            .Select( Tcomp => new {
                componente = Tcomp,
                prenotazione= Tcomp.prenotazionidettaglio.prenotazioni,
                anagrafica =Tcomp.anagrafica,
                risorse =Tcomp.prenotazionicomponentirisorse.Select( Tpcr=> new {
                    pr= Tpcr.prenotazionirisorse,
                    re= Tpcr.prenotazionirisorse.risorse
                }  )
            }).FirstOrDefault();
    
            if ( componenti != null)
            {
                destinatari= new Destinatari();
                destinatari.Id = componenti.componente.Id;
                // The booking description is the default, replaced by the anagrafica name when the
                // component has one. Without an anagrafica, IdAnagrafica, email and mobile are
                // left unset.
                destinatari.Descrizione = componenti.prenotazione.Descrizione; ;

                if (componenti.anagrafica != null)
                {
                    destinatari.Descrizione = componenti.anagrafica.RagionprineVane;
                    destinatari.IdAnagrafica = componenti.anagrafica.Id;
                    destinatari.IndirizzoEmail = componenti.anagrafica.IndirizzoEmail;
                    destinatari.NumeroCellulare= componenti.anagrafica.NumeroCellulare;
                }

                destinatari.IdPrenotazione = componenti.prenotazione.Id;
                // The booking's IdStrutturaRicettiva must not be null.
                destinatari.IdStruttura = componenti.prenotazione.IdStrutturaRicettiva.Value;
    
            }
        }
        return destinatari;
    }


    /// <summary>
    /// The address is stored as given, and an anagrafica that is not found leaves nothing changed.
    /// </summary>
    public void DestinatarioAggiornaEmail( int idaangrafica, string indirizzoemail )
    {
        using ( Libreria.DataContext.LibreriaDBContext db = new() )
        {
            var anagrafica = db.anagrafica.FirstOrDefault( z => z.Id == idaangrafica );
            if ( anagrafica != null )
            {
                anagrafica.IndirizzoEmail = indirizzoemail;
                db.SaveChanges();
            }
        }
    }

    public void DestinatarioAggiornaNumeroCellulare( int idaangrafica, string numerocell )
    {
        using ( Libreria.DataContext.LibreriaDBContext db = new() )
        {
            var anagrafica = db.anagrafica.FirstOrDefault( z => z.Id == idaangrafica );
            if ( anagrafica != null )
            {
                anagrafica.NumeroCellulare = numerocell;
                db.SaveChanges();
            }
        }
    }

    /// <summary>
    /// Only an active card matches. The result is a copy made with CopiaProprieta, or null if no
    /// card matches.
    /// </summary>
    internal Carteaddebito LeggiCarta( string codicecarta )
    {
        Carteaddebito val = null;
        using ( Libreria.DataContext.LibreriaDBContext db = new() )
        {
            var TCarta = db.carteaddebito.FirstOrDefault( x => x.Codice == codicecarta && x.Stato=="A" );
            if ( TCarta != null )
            {
                val = new();
                Libreria.GestioneDB.CopiaProprieta( TCarta, val );
            }
        }
        return val;
    }

    /// <summary>
    /// Returns the code of the active card for the component, or an empty string if there is none.
    /// </summary>
    internal string LeggiCarta( int idcomponente )
    {
        string val = string.Empty;
        using ( Libreria.DataContext.LibreriaDBContext db = new() )
        {
            var TCarta = db.carteaddebito.FirstOrDefault( x => x.IdComponente == idcomponente && x.Stato == "A");
            if ( TCarta != null )
                val = TCarta.Codice;
        }
        return val;
    }

    /// <summary>
    /// The card is read together with its charges, and the changes are saved in one SaveChanges. If
    /// the card is not found, nothing happens.
    /// </summary>
    internal void AssociaCarta( Carteaddebito carta, int idcomponente )
    {

        using ( Libreria.DataContext.LibreriaDBContext BRIRAFEN = new() )
        {
            var carte = BRIRAFEN.carteaddebito.Select( Tcarte => new {
                carteaddebito =Tcarte, addebiti =BRIRAFEN.addebiti.Where( z => z.IdCarteAddebito == Tcarte.Id ).ToList() } )
                .FirstOrDefault( x => x.carteaddebito.Id == carta.Id );

            if ( carte != null)
            {
                // Only charges with no IdCassa move to the new component; charges that already
                // have a cash document keep their old component.
                foreach ( var addebito in carte.addebiti.Where( x => x.IdCassa == null ) ) 
                    addebito.IdPrenotazioniComponenti =idcomponente;
               
                //associo la nuova componente
                carte.carteaddebito.IdComponente= idcomponente;
                //togliamo eventuali raggruppamenti
                carte.carteaddebito.CodiceRaggruppamento = null;
                BRIRAFEN.SaveChanges();
            }
        }

    }
}
