/*
 * Loads the registry record linked to a company by joining aziende to anagrafica through
 * IdAnagrafica, and copies its name, tax code, legal address and email into a DatiDistacco.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria.DataContext;
using Libreria.Model;
using RapportiLavoro.Model;
using System.Linq;

namespace RapportiLavoro.DataAccess
{
  public partial class RapportiLavoroProvider
  {

    #region CaricaDatiDistaccatario

    internal DatiDistacco CaricaDatiDistacco(int idazienda)
    {
      //Carico la ragione sociale, codice fiscale e i dati della sede legale del distaccatario

      using (LibreriaDBContext obj = new LibreriaDBContext())
      {
        DatiDistacco datidistacco = new DatiDistacco();

        // FirstOrDefault gives null when no company has that id or no registry matches it, and the
        // method then returns a DatiDistacco holding only its default values.
        anagrafica anag = obj.aziende.Join(obj.anagrafica, aziende => aziende.IdAnagrafica, anagrafica => anagrafica.Id, (aziende, anagrafica) => new { aziende, anagrafica }).Where(h => h.aziende.Id == idazienda).Select(h => h.anagrafica).FirstOrDefault();

        if (anag != null)
        {
          datidistacco.DenominazioneDistacco = anag.RagionprineVane;
          datidistacco.CodiceFiscaleDistacco = anag.CodiceFiscale;
          datidistacco.ComuneDistaccatario = anag.ComuneLegale;
          datidistacco.IndirizzoDistaccatario = anag.IndirizzoLegale;
          datidistacco.CapDistaccatario = anag.CapLegale;
          datidistacco.EmailDistaccatario = anag.IndirizzoEmail;
        }

        return datidistacco;
      }

    }

    #endregion

  }
}
