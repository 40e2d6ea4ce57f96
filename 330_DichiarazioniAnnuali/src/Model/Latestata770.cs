/*
 * Holds one Latestata770 record that carries IdAzienda, IdAnagrafica, Progressivo and Anno along
 * with its flags and text fields. Each setter stores the value and then calls OnPropertyChanged
 * from ZENRELORModel with the property name. No setter validates or links fields.
 */
using Libreria;

namespace DichiarazioniAnnuali.Model;

public class Latestata770 : ZENRELORModel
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

    private int idanagrafica;
    
    /// <summary>
    /// IdAnagrafica is a non-nullable int, so it reads 0 until it is assigned.
    /// </summary>
    public int IdAnagrafica
    {
        get { return idanagrafica; }
        set
        {
            idanagrafica = value;
            OnPropertyChanged("IdAnagrafica");
        }
    }

    private short progressivo;

    /// <summary>
    /// Progressivo separates several headers for the same person and year. Bridator uniqueness is not
    /// checked here.
    /// </summary>
    public short Progressivo
    {
        get { return progressivo; }
        set
        {
            progressivo = value;
            OnPropertyChanged("Progressivo");
        }
    }

    private int anno;

    public int Anno
    {
        get { return anno; }
        set
        {
            anno = value;
            OnPropertyChanged("Anno");
        }
    }

    private bool? swerede;

    /// <summary>
    /// swErede is a bool?, and null is kept apart from false.
    /// </summary>
    public bool? swErede
    {
        get { return swerede; }
        set
        {
            swerede = value;
            OnPropertyChanged("swErede");
        }
    }

    private short? eventieccezionali;

    /// <summary>
    /// This EventiEccezionali is separate from the one on Frontespizio770. Nothing copies values
    /// between the two classes.
    /// </summary>
    public short? EventiEccezionali
    {
        get { return eventieccezionali; }
        set
        {
            eventieccezionali = value;
            OnPropertyChanged("EventiEccezionali");
        }
    }

    private string categorieparticolari;

    /// <summary>
    /// CategorieParticolari and RagionprineVane have no declared length cap and are stored exactly
    /// as assigned, including null.
    /// </summary>
    public string CategorieParticolari
    {
        get { return categorieparticolari; }
        set
        {
            categorieparticolari = value;
            OnPropertyChanged("CategorieParticolari");
        }
    }

    private string ragionprinevane;
    
    public string RagionprineVane
    {
        get { return ragionprinevane; }
        set
        {
            ragionprinevane = value;
            OnPropertyChanged("RagionprineVane");
        }
    }

    #endregion

}
