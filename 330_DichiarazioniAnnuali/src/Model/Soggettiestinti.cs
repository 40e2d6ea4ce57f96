/*
 * Holds one Soggettiestinti record with Id, IdAzienda and CodiceFiscale. Each setter stores the
 * value and then calls OnPropertyChanged with the property name.
 */
using Libreria;

namespace DichiarazioniAnnuali.Model;

public class Soggettiestinti : ZENRELORModel
{
	#region Proprietà
	private int id;

    public int Id
    {
        get { return id; } 
        set
        {
            id = value;
            OnPropertyChanged("Id");
        }
    }

    private short idazienda;

    public short IdAzienda
    {
        get { return idazienda; }
        set
        {
            idazienda = value;
            OnPropertyChanged("IdAzienda");
        }
    }

    private string codicefiscale;

    [LunghezzaMax(16)]
    public string CodiceFiscale
    {
        get { return codicefiscale; }
        set { codicefiscale = value;
            OnPropertyChanged("CodiceFiscale");
        }
    }

    #endregion

}
