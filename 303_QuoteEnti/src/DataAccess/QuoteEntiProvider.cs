using System;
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
    /// Treats null as zero.
    /// </summary>
    private decimal todecimal( decimal? nullable )
    {
      return nullable.HasValue ? nullable.Value : 0.0M;
    }

  }
}
