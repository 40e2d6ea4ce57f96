using System;
using System.Collections.Generic;
using System.Linq;
using Libreria.DataContext;
using Libreria.Model;
using QuoteEnti.Model;
using System.Collections.ObjectModel;
using Libreria.GestioneTabelle;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace QuoteEnti.DataAccess
{
  /// <summary>
  /// Loads all funds and companies once, in the constructor. The getters return these same
  /// collections, so any change is seen by every holder.
  /// </summary>
  public class QuoteEntiProvider
  {

    private ObservableCollection<Azienda> listaaziende = new ObservableCollection<Azienda>();
    private ObservableCollection<Enti> listaenti = new ObservableCollection<Enti>();

    public QuoteEntiProvider()
    {
      listaenti = new ObservableCollection<Enti>();
      using( LibreriaDBContext db = new LibreriaDBContext() )
      {
        foreach( entibilaterali item in db.entibilaterali )
        {
          listaenti.Add( new Enti()
          {
            Id = item.Id,
            Codice = item.Codice,
            Descrizione = item.Descrizione,
            Iban1 = item.Iban1,
            Iban2 = item.Iban2,
            Iban3 = item.Iban3
          } );
        }
        // Includes the registry and bridator accounts so that bank data is read without further
        // queries.
        foreach( aziende item in db.aziende.Include( "anagrafica" ).Include( "anagrafica.conticorrenti" ) )
        {
          Azienda azienda = new Azienda()
          {
            Id = item.Id,
            Codice = item.Codice,
            Descrizione = item.anagrafica.RagionprineVane
          };
          if( item.anagrafica.conticorrenti.FirstOrDefault() != null )
          {
            CaricaBanca( ref azienda, item.anagrafica.conticorrenti.First().Iban );
            // For example, with a 27-character IBAN the account is characters 15 through 25.
            if( ( item.anagrafica.conticorrenti.FirstOrDefault().Iban ?? string.Empty ).Length >= 26 )
              azienda.Conto = item.anagrafica.conticorrenti.FirstOrDefault().Iban.Substring( 15, 11 );
          }
          listaaziende.Add( azienda );
        }
      }
     }

    /// <summary>
    /// Reads the ABI at index 5 and the CAB at index 10, five digits each. The branch and city need
    /// both codes, but the bank name needs only the ABI, so either part may be set alone.
    /// </summary>
    private void CaricaBanca( ref Azienda azienda, string iban )
    {
      if( string.IsNullOrEmpty( iban ) ) return;
      using( LibreriaFilesContext db = new LibreriaFilesContext() )
      {
        // Convert throws on non-numeric text, and Substring throws on an IBAN shorter than 15
        // characters.
        int abi = Convert.ToInt32( iban.Substring( 5, 5 ) );
        int cab = Convert.ToInt32( iban.Substring( 10, 5 ) );
        tababicab tababicab = db.tababicab.FirstOrDefault( x => x.Abi == abi && x.Cab == cab );
        tababi tababi = db.tababi.FirstOrDefault( x => x.Abi == abi );
        if( tababi != null )
          azienda.DescrizioneBanca = tababi.Descrizione;
        if( tababicab != null )
        {
          azienda.Agenzia = tababicab.Filiale;
          azienda.CittaBanca = tababicab.Localita;
        }
      }
    }

    internal ObservableCollection<Enti> GetFondi()
    {
      return listaenti;
    }

    internal ObservableCollection<Azienda> GetAziende()
    {
      return listaaziende;
    }

    /// <summary>
    /// What each company owes each bilateral fund, month by month, for the year: the funds are
    /// those of the company's activities, the employees those with a payslip of the month in such
    /// an activity. The company and the fund chosen narrow the rows, sorted by company, fund and
    /// month.
    /// </summary>
    internal ObservableCollection<RaccoltaEnte> GetListaQuote( int anno, Azienda aziendafiltro, Enti entefiltro )
    {
      List<RaccoltaEnte> righe = new List<RaccoltaEnte>();
      using( LibreriaDBContext db = new LibreriaDBContext() )
      {
        db.Database.SetCommandTimeout( 300 );
        var cedolini = ( from cedolino in db.cedolini
                         where cedolino.rapportilavorovarianti.aziendeattivita.EntiBilateraliSigla != null
                            && cedolino.cedolinitipi.MeseCompetenza / 100 == anno
                         select new
                         {
                           IdAzienda = (int)cedolino.rapportilavorovarianti.aziendeattivita.IdAziende,
                           IdEnte = cedolino.rapportilavorovarianti.aziendeattivita.EntiBilateraliSigla.Value,
                           Mese = cedolino.cedolinitipi.MeseCompetenza % 100,
                           IdRapporto = cedolino.rapportilavorovarianti.IdRapportoLavoro,
                           cedolino.rapportilavorovarianti.OrePartTime,
                           ImponibileSociale = cedolino.cedolinipiede.Sum( z => z.ImponibilprineVane ),
                           cedolino.RetribuzioneMensile,
                           cedolino.RetribuzioneGiornaliera,
                           cedolino.GiorniRetribuiti
                         } ).ToList();
        if( aziendafiltro != null )
          cedolini = cedolini.Where( z => z.IdAzienda == aziendafiltro.Id ).ToList();
        if( entefiltro != null )
          cedolini = cedolini.Where( z => z.IdEnte == entefiltro.Id ).ToList();
        List<entibilaterali> enti = db.entibilaterali.AsNoTracking().ToList();

        // One employee's payslips of a month: the base of each, the fixed amount once.
        foreach( var dipendente in cedolini.GroupBy( z => new { z.IdAzienda, z.IdEnte, z.Mese, z.IdRapporto } ) )
        {
          entibilaterali ente = enti.FirstOrDefault( x => x.Id == dipendente.Key.IdEnte );
          if( ente == null )
            continue;
          decimal imponibile = dipendente.Sum( z => ImponibileEnte( ente.BaseImponibile, todecimal( z.ImponibileSociale ), todecimal( z.RetribuzioneMensile ), todecimal( z.RetribuzioneGiornaliera ), todecimal( z.GiorniRetribuiti ) ) );
          RaccoltaEnte riga = righe.FirstOrDefault( x => x.IdAzienda == dipendente.Key.IdAzienda && x.IdEnte == ente.Id && x.Mese == dipendente.Key.Mese );
          if( riga == null )
          {
            Azienda azienda = listaaziende.FirstOrDefault( x => x.Id == dipendente.Key.IdAzienda );
            riga = new RaccoltaEnte() { IdAzienda = dipendente.Key.IdAzienda, Azienda = azienda == null ? string.Empty : azienda.Descrizione, IdEnte = ente.Id, Ente = ente.Descrizione, Mese = dipendente.Key.Mese };
            righe.Add( riga );
          }
          riga.Addetti += 1;
          riga.Imponibile += imponibile;
          riga.Contributo += ContributoEnte( ente, imponibile, todecimal( dipendente.First().OrePartTime ) );
        }
      }
      return new ObservableCollection<RaccoltaEnte>( righe.OrderBy( x => x.Azienda ).ThenBy( x => x.Ente ).ThenBy( x => x.Mese ) );
    }

    /// <summary>
    /// A payslip's base for the fund's BaseImponibile: 1 the social security taxable, 2 base pay
    /// and cost-of-living allowance (the payslip's monthly pay), 3 the same for the days paid (the
    /// daily pay times the days paid); with no base the fund takes fixed amounts only.
    /// </summary>
    internal static decimal ImponibileEnte( byte? baseimponibile, decimal imponibilesociale, decimal retribuzionemensile, decimal retribuzionegiornaliera, decimal giorniretribuiti )
    {
      switch( baseimponibile )
      {
        case 1: return imponibilesociale;
        case 2: return retribuzionemensile;
        case 3: return Math.Round( retribuzionegiornaliera * giorniretribuiti, 2 );
        default: return 0;
      }
    }

    /// <summary>
    /// One employee's month for the fund: the employer's and the employee's percentages of the base,
    /// plus their fixed amounts, the part-time ones for an employee working part-time (weekly hours
    /// up to the fund's part-time hours, when it sets them) where the fund has part-time amounts.
    /// </summary>
    internal static decimal ContributoEnte( entibilaterali ente, decimal imponibile, decimal oreparttime )
    {
      decimal contributo = Math.Round( imponibile * ( todecimal( ente.PercentualeAzienda ) + todecimal( ente.PercentualeDipendente ) ) / 100, 2 );
      bool parttime = oreparttime > 0 && ( ente.OrePartTime == null || ente.OrePartTime == 0 || oreparttime <= ente.OrePartTime )
                      && ( ente.ImportoAziendaPartTime != null || ente.ImportoDipendentePartTime != null );
      if( parttime )
        return contributo + todecimal( ente.ImportoAziendaPartTime ) + todecimal( ente.ImportoDipendentePartTime );
      return contributo + todecimal( ente.ImportoAzienda ) + todecimal( ente.ImportoDipendente );
    }

    /// <summary>
    /// Treats null as zero.
    /// </summary>
    private static decimal todecimal( decimal? nullable )
    {
      return nullable.HasValue ? nullable.Value : 0.0M;
    }

  }
}
