using Libreria;

namespace DichiarazioniAnnuali.Model;

public partial class Lddettaglio770
{
    /// <summary>
    /// Null leaves the disability flag for dependent 4 unset. The setter does not compare old and
    /// new values, so assigning the same value again still raises the notification.
    /// </summary>
    public bool? FamiliariAltroswDisabile4
    {
        get
        {
            return familiarialtroswdisabile4;
        }
        set
        {
            familiarialtroswdisabile4 = value;
            // The string passed here must match the property name exactly, or screens bound to
            // FamiliariAltroswDisabile4 will not refresh. Renaming the property without changing
            // this literal breaks the binding silently.
            OnPropertyChanged("FamiliariAltroswDisabile4");
        }
    }


    /// <summary>
    /// indica il codice fiscale del figlio n. 4 del Dichiarante (tabella 1)              
    /// </summary>
    [LunghezzaMax(16)]
    public string FamiliariAltroCodiceFiscale4
    {
        get
        {
            return familiarialtrocodicefiscale4;
        }
        set
        {
            familiarialtrocodicefiscale4 = value;
            // The value is stored as given. The 16-character limit above is only declared through
            // the attribute, and nothing in this setter trims, pads or rejects a longer code.
            OnPropertyChanged("FamiliariAltroCodiceFiscale4");
        }
    }



    /// <summary>
    /// per il figlio n. 4 del Dichiarante (tabella 1). 
    /// </summary>
    public int? FamiliariAltroMesiCarico4
    {
        get
        {
            return familiarialtromesicarico4;
        }
        set
        {
            familiarialtromesicarico4 = value;
            // The notification is raised after the field is written, so a handler that reads the
            // property sees the new month count.
            OnPropertyChanged("FamiliariAltroMesiCarico4");
        }
    }


    /// <summary>
    /// This is typed int? while the other flags in this group are bool?. Code that treats it like
    /// the sibling switches must read a number, not true or false.
    /// </summary>
    public int? FamiliariAltroswMinore3Anni4
    {
        get
        {
            return familiarialtroswminore3anni4;
        }
        set
        {
            familiarialtroswminore3anni4 = value;
            OnPropertyChanged("FamiliariAltroswMinore3Anni4");
        }
    }




    /// <summary>
    /// per il familiare a carico n. 4 del Dichiarante (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? FamiliariAltroPercDetrazione4
    {
        get
        {
            return familiarialtropercdetrazione4;
        }
        set
        {
            familiarialtropercdetrazione4 = value;
            // The attributes above declare up to 7 integer and 2 decimal digits, so 100.00 fits.
            // Any rounding to two places is left to whatever reads the attributes, not to this
            // setter.
            OnPropertyChanged("FamiliariAltroPercDetrazione4");
        }
    }


    /// <summary>
    /// la percentuale di detrazione del familiare  
    /// 4 figli a carico n. indicato è da attribuire al genitore convivente, ex coniuge  
    /// e che ha riconosciuto un assegno di mantenimento per il figlio (tabella 1) 
    /// </summary>
    public bool? FamiliariAltroPercDetraAlternativa4
    {
        get
        {
            return familiarialtropercdetraalternativa4;
        }
        set
        {
            familiarialtropercdetraalternativa4 = value;
            // This is a tri-state flag. Null means the alternative percentage choice was never
            // set, which is not the same as false.
            OnPropertyChanged("FamiliariAltroPercDetraAlternativa4");
        }
    }



    /// <summary>
    /// per indicare il figlio n. 5 del Dichiarante  
    /// le stesse detrazioni spettano anche per il figlio (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    public bool? FamiliariAltroswFiglio5
    {
        get
        {
            return familiarialtroswfiglio5;
        }
        set
        {
            familiarialtroswfiglio5 = value;
            // Dependents 4 to 9 repeat the same group of properties with the ordinal as a suffix.
            // Adding a field to one dependent means adding it to every slot, so the groups stay
            // parallel.
            OnPropertyChanged("FamiliariAltroswFiglio5");
        }
    }



    /// <summary>
    /// per indicare il familiare a carico n. 5 del Dichiarante è diverso dal figlio (es. altro parente)  
    /// che sostituisce uno dei familiari  
    /// le stesse detrazioni spettano 
    /// anche per un altro familiare (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    public bool? FamiliariAltroswAltroFamiliare5
    {
        get
        {
            return familiarialtroswaltrofamiliare5;
        }
        set
        {
            familiarialtroswaltrofamiliare5 = value;
            // This flag and FamiliariAltroswFiglio5 are independent properties. Setting one never
            // clears the other, so any choice between child and other relative is enforced
            // elsewhere, if at all.
            OnPropertyChanged("FamiliariAltroswAltroFamiliare5");
        }
    }



    /// <summary>
    /// per indicare il figlio n. 5 del Dichiarante è in possesso di certificato di invalidità superiore al 66%  
    /// o persona con handicap in stato di gravità (art 3 c. 3 L.104/1992) (tabella 1) 
    /// </summary>
    public bool? FamiliariAltroswDisabile5
    {
        get
        {
            return familiarialtroswdisabile5;
        }
        set
        {
            familiarialtroswdisabile5 = value;
            OnPropertyChanged("FamiliariAltroswDisabile5");
        }
    }


    /// <summary>
    /// indica il codice fiscale del figlio n. 5 del Dichiarante (tabella 1)                
    /// </summary>
    [LunghezzaMax(16)]
    public string FamiliariAltroCodiceFiscale5
    {
        get
        {
            return familiarialtrocodicefiscale5;
        }
        set
        {
            familiarialtrocodicefiscale5 = value;
            // The tax code for dependent 5 is stored unvalidated, and null and empty are kept as
            // distinct values.
            OnPropertyChanged("FamiliariAltroCodiceFiscale5");
        }
    }



    /// <summary>
    /// per il figlio n. 5 del Dichiarante (tabella 1).  
    /// </summary>
    public int? FamiliariAltroMesiCarico5
    {
        get
        {
            return familiarialtromesicarico5;
        }
        set
        {
            familiarialtromesicarico5 = value;
            OnPropertyChanged("FamiliariAltroMesiCarico5");
        }
    }


    /// <summary>
    /// This is an integer flag like the other Minore3Anni slots. Keep the type the same in every
    /// slot so that code looping over dependents stays uniform.
    /// </summary>
    public int? FamiliariAltroswMinore3Anni5
    {
        get
        {
            return familiarialtroswminore3anni5;
        }
        set
        {
            familiarialtroswminore3anni5 = value;
            OnPropertyChanged("FamiliariAltroswMinore3Anni5");
        }
    }




    /// <summary>
    /// per il familiare a carico n. 5 del Dichiarante (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? FamiliariAltroPercDetrazione5
    {
        get
        {
            return familiarialtropercdetrazione5;
        }
        set
        {
            familiarialtropercdetrazione5 = value;
            // Same digit limits as the other percentage fields. Null means no percentage was
            // entered, which is not the same as zero.
            OnPropertyChanged("FamiliariAltroPercDetrazione5");
        }
    }


    /// <summary>
    /// la percentuale di detrazione del familiare  
    /// 4 figli a carico n. indicato è da attribuire al genitore convivente, ex coniuge  
    /// e che ha riconosciuto un assegno di mantenimento per il figlio (tabella 1) 
    /// </summary>
    public bool? FamiliariAltroPercDetraAlternativa5
    {
        get
        {
            return familiarialtropercdetraalternativa5;
        }
        set
        {
            familiarialtropercdetraalternativa5 = value;
            OnPropertyChanged("FamiliariAltroPercDetraAlternativa5");
        }
    }



    /// <summary>
    /// per indicare il figlio n. 6 del Dichiarante  
    /// le stesse detrazioni spettano anche per il figlio (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    public bool? FamiliariAltroswFiglio6
    {
        get
        {
            return familiarialtroswfiglio6;
        }
        set
        {
            familiarialtroswfiglio6 = value;
            // Dependent 6 follows the same pattern as slots 4 and 5. Each property raises only bridator
            // own change notification.
            OnPropertyChanged("FamiliariAltroswFiglio6");
        }
    }



    /// <summary>
    /// per indicare il familiare a carico n. 6 del Dichiarante è diverso dal figlio (es. altro parente)  
    /// che sostituisce uno dei familiari  
    /// le stesse detrazioni spettano 
    /// anche per un altro familiare (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    public bool? FamiliariAltroswAltroFamiliare6
    {
        get
        {
            return familiarialtroswaltrofamiliare6;
        }
        set
        {
            familiarialtroswaltrofamiliare6 = value;
            OnPropertyChanged("FamiliariAltroswAltroFamiliare6");
        }
    }



    /// <summary>
    /// per indicare il figlio n. 6 del Dichiarante è in possesso di certificato di invalidità superiore al 66%  
    /// o persona con handicap in stato di gravità (art 3 c. 3 L.104/1992) (tabella 1) 
    /// </summary>
    public bool? FamiliariAltroswDisabile6
    {
        get
        {
            return familiarialtroswdisabile6;
        }
        set
        {
            familiarialtroswdisabile6 = value;
            OnPropertyChanged("FamiliariAltroswDisabile6");
        }
    }


    /// <summary>
    /// indica il codice fiscale del figlio n. 6 del Dichiarante (tabella 1)              
    /// </summary>
    [LunghezzaMax(16)]
    public string FamiliariAltroCodiceFiscale6
    {
        get
        {
            return familiarialtrocodicefiscale6;
        }
        set
        {
            familiarialtrocodicefiscale6 = value;
            // This code is stored as given. The declared maximum is 16 characters.
            OnPropertyChanged("FamiliariAltroCodiceFiscale6");
        }
    }



    /// <summary>
    /// per il figlio n. 6 del Dichiarante (tabella 1).  
    /// </summary>
    public int? FamiliariAltroMesiCarico6
    {
        get
        {
            return familiarialtromesicarico6;
        }
        set
        {
            familiarialtromesicarico6 = value;
            OnPropertyChanged("FamiliariAltroMesiCarico6");
        }
    }


    /// <summary>
    /// This is an integer flag, unlike the bool? switches around it.
    /// </summary>
    public int? FamiliariAltroswMinore3Anni6
    {
        get
        {
            return familiarialtroswminore3anni6;
        }
        set
        {
            familiarialtroswminore3anni6 = value;
            OnPropertyChanged("FamiliariAltroswMinore3Anni6");
        }
    }




    /// <summary>
    /// per il familiare a carico n. 6 del Dichiarante (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? FamiliariAltroPercDetrazione6
    {
        get
        {
            return familiarialtropercdetrazione6;
        }
        set
        {
            familiarialtropercdetrazione6 = value;
            // Each percentage slot raises bridator notification independently. Screens summing
            // percentages across dependents must listen to every slot.
            OnPropertyChanged("FamiliariAltroPercDetrazione6");
        }
    }


    /// <summary>
    /// la percentuale di detrazione del familiare  
    /// 4 figli a carico n. indicato è da attribuire al genitore convivente, ex coniuge  
    /// e che ha riconosciuto un assegno di mantenimento per il figlio (tabella 1) 
    /// </summary>
    public bool? FamiliariAltroPercDetraAlternativa6
    {
        get
        {
            return familiarialtropercdetraalternativa6;
        }
        set
        {
            familiarialtropercdetraalternativa6 = value;
            OnPropertyChanged("FamiliariAltroPercDetraAlternativa6");
        }
    }



    /// <summary>
    /// per indicare il figlio n. 7 del Dichiarante  
    /// le stesse detrazioni spettano anche per il figlio (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    public bool? FamiliariAltroswFiglio7
    {
        get
        {
            return familiarialtroswfiglio7;
        }
        set
        {
            familiarialtroswfiglio7 = value;
            // This is the start of dependent 7's group, which has the same shape as the earlier
            // slots.
            OnPropertyChanged("FamiliariAltroswFiglio7");
        }
    }



    /// <summary>
    /// per indicare il familiare a carico n. 7 del Dichiarante è diverso dal figlio (es. altro parente)  
    /// che sostituisce uno dei familiari  
    /// le stesse detrazioni spettano 
    /// anche per un altro familiare (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    public bool? FamiliariAltroswAltroFamiliare7
    {
        get
        {
            return familiarialtroswaltrofamiliare7;
        }
        set
        {
            familiarialtroswaltrofamiliare7 = value;
            OnPropertyChanged("FamiliariAltroswAltroFamiliare7");
        }
    }



    /// <summary>
    /// per indicare il figlio n. 7 del Dichiarante è in possesso di certificato di invalidità superiore al 66%  
    /// o persona con handicap in stato di gravità (art 3 c. 3 L.104/1992) (tabella 1) 
    /// </summary>
    public bool? FamiliariAltroswDisabile7
    {
        get
        {
            return familiarialtroswdisabile7;
        }
        set
        {
            familiarialtroswdisabile7 = value;
            OnPropertyChanged("FamiliariAltroswDisabile7");
        }
    }


    /// <summary>
    /// indica il codice fiscale del figlio n. 7 del Dichiarante (tabella 1)              
    /// </summary>
    [LunghezzaMax(16)]
    public string FamiliariAltroCodiceFiscale7
    {
        get
        {
            return familiarialtrocodicefiscale7;
        }
        set
        {
            familiarialtrocodicefiscale7 = value;
            // The tax code for dependent 7 has the same declared 16-character limit and is not
            // checked here.
            OnPropertyChanged("FamiliariAltroCodiceFiscale7");
        }
    }



    /// <summary>
    /// per il figlio n. 7 del Dichiarante (tabella 1).  
    /// </summary>
    public int? FamiliariAltroMesiCarico7
    {
        get
        {
            return familiarialtromesicarico7;
        }
        set
        {
            familiarialtromesicarico7 = value;
            OnPropertyChanged("FamiliariAltroMesiCarico7");
        }
    }


    /// <summary>
    /// This is an integer flag, kept consistent with the other Minore3Anni slots.
    /// </summary>
    public int? FamiliariAltroswMinore3Anni7
    {
        get
        {
            return familiarialtroswminore3anni7;
        }
        set
        {
            familiarialtroswminore3anni7 = value;
            OnPropertyChanged("FamiliariAltroswMinore3Anni7");
        }
    }




    /// <summary>
    /// per il familiare a carico n. 7 del Dichiarante (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? FamiliariAltroPercDetrazione7
    {
        get
        {
            return familiarialtropercdetrazione7;
        }
        set
        {
            familiarialtropercdetrazione7 = value;
            OnPropertyChanged("FamiliariAltroPercDetrazione7");
        }
    }


    /// <summary>
    /// la percentuale di detrazione del familiare  
    /// 4 figli a carico n. indicato è da attribuire al genitore convivente, ex coniuge  
    /// e che ha riconosciuto un assegno di mantenimento per il figlio (tabella 1) 
    /// </summary>
    public bool? FamiliariAltroPercDetraAlternativa7
    {
        get
        {
            return familiarialtropercdetraalternativa7;
        }
        set
        {
            familiarialtropercdetraalternativa7 = value;
            OnPropertyChanged("FamiliariAltroPercDetraAlternativa7");
        }
    }



    /// <summary>
    /// per indicare il figlio n. 8 del Dichiarante  
    /// le stesse detrazioni spettano anche per il figlio (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    public bool? FamiliariAltroswFiglio8
    {
        get
        {
            return familiarialtroswfiglio8;
        }
        set
        {
            familiarialtroswfiglio8 = value;
            // This is the start of dependent 8's group, which has the same shape as the earlier
            // slots.
            OnPropertyChanged("FamiliariAltroswFiglio8");
        }
    }



    /// <summary>
    /// per indicare il familiare a carico n. 8 del Dichiarante è diverso dal figlio (es. altro parente)  
    /// che sostituisce uno dei familiari  
    /// le stesse detrazioni spettano 
    /// anche per un altro familiare (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    public bool? FamiliariAltroswAltroFamiliare8
    {
        get
        {
            return familiarialtroswaltrofamiliare8;
        }
        set
        {
            familiarialtroswaltrofamiliare8 = value;
            OnPropertyChanged("FamiliariAltroswAltroFamiliare8");
        }
    }



    /// <summary>
    /// per indicare il figlio n. 8 del Dichiarante è in possesso di certificato di invalidità superiore al 66%  
    /// o persona con handicap in stato di gravità (art 3 c. 3 L.104/1992) (tabella 1) 
    /// </summary>
    public bool? FamiliariAltroswDisabile8
    {
        get
        {
            return familiarialtroswdisabile8;
        }
        set
        {
            familiarialtroswdisabile8 = value;
            OnPropertyChanged("FamiliariAltroswDisabile8");
        }
    }


    /// <summary>
    /// indica il codice fiscale del figlio n. 8 del Dichiarante (tabella 1)              
    /// </summary>
    [LunghezzaMax(16)]
    public string FamiliariAltroCodiceFiscale8
    {
        get
        {
            return familiarialtrocodicefiscale8;
        }
        set
        {
            familiarialtrocodicefiscale8 = value;
            OnPropertyChanged("FamiliariAltroCodiceFiscale8");
        }
    }



    /// <summary>
    /// per il figlio n. 8 del Dichiarante (tabella 1).  
    /// </summary>
    public int? FamiliariAltroMesiCarico8
    {
        get
        {
            return familiarialtromesicarico8;
        }
        set
        {
            familiarialtromesicarico8 = value;
            OnPropertyChanged("FamiliariAltroMesiCarico8");
        }
    }


    /// <summary>
    /// This is an integer flag, kept consistent with the other Minore3Anni slots.
    /// </summary>
    public int? FamiliariAltroswMinore3Anni8
    {
        get
        {
            return familiarialtroswminore3anni8;
        }
        set
        {
            familiarialtroswminore3anni8 = value;
            OnPropertyChanged("FamiliariAltroswMinore3Anni8");
        }
    }




    /// <summary>
    /// per il familiare a carico n. 8 del Dichiarante (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? FamiliariAltroPercDetrazione8
    {
        get
        {
            return familiarialtropercdetrazione8;
        }
        set
        {
            familiarialtropercdetrazione8 = value;
            OnPropertyChanged("FamiliariAltroPercDetrazione8");
        }
    }


    /// <summary>
    /// la percentuale di detrazione del familiare  
    /// 4 figli a carico n. indicato è da attribuire al genitore convivente, ex coniuge  
    /// e che ha riconosciuto un assegno di mantenimento per il figlio (tabella 1) 
    /// </summary>
    public bool? FamiliariAltroPercDetraAlternativa8
    {
        get
        {
            return familiarialtropercdetraalternativa8;
        }
        set
        {
            familiarialtropercdetraalternativa8 = value;
            OnPropertyChanged("FamiliariAltroPercDetraAlternativa8");
        }
    }



    /// <summary>
    /// per indicare il figlio n. 9 del Dichiarante  
    /// le stesse detrazioni spettano anche per il figlio (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    public bool? FamiliariAltroswFiglio9
    {
        get
        {
            return familiarialtroswfiglio9;
        }
        set
        {
            familiarialtroswfiglio9 = value;
            // This is the start of dependent 9's group, the last dependent slot held in this part
            // of the class.
            OnPropertyChanged("FamiliariAltroswFiglio9");
        }
    }



    /// <summary>
    /// per indicare il familiare a carico n. 9 del Dichiarante è diverso dal figlio (es. altro parente)  
    /// che sostituisce uno dei familiari  
    /// le stesse detrazioni spettano 
    /// anche per un altro familiare (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    public bool? FamiliariAltroswAltroFamiliare9
    {
        get
        {
            return familiarialtroswaltrofamiliare9;
        }
        set
        {
            familiarialtroswaltrofamiliare9 = value;
            OnPropertyChanged("FamiliariAltroswAltroFamiliare9");
        }
    }



    /// <summary>
    /// per indicare il figlio n. 9 del Dichiarante è in possesso di certificato di invalidità superiore al 66%  
    /// o persona con handicap in stato di gravità (art 3 c. 3 L.104/1992) (tabella 1) 
    /// </summary>
    public bool? FamiliariAltroswDisabile9
    {
        get
        {
            return familiarialtroswdisabile9;
        }
        set
        {
            familiarialtroswdisabile9 = value;
            OnPropertyChanged("FamiliariAltroswDisabile9");
        }
    }


    /// <summary>
    /// indica il codice fiscale del figlio n. 9 del Dichiarante (tabella 1)              
    /// </summary>
    [LunghezzaMax(16)]
    public string FamiliariAltroCodiceFiscale9
    {
        get
        {
            return familiarialtrocodicefiscale9;
        }
        set
        {
            familiarialtrocodicefiscale9 = value;
            OnPropertyChanged("FamiliariAltroCodiceFiscale9");
        }
    }



    /// <summary>
    /// per il figlio n. 9 del Dichiarante (tabella 1).  
    /// </summary>
    public int? FamiliariAltroMesiCarico9
    {
        get
        {
            return familiarialtromesicarico9;
        }
        set
        {
            familiarialtromesicarico9 = value;
            OnPropertyChanged("FamiliariAltroMesiCarico9");
        }
    }


    /// <summary>
    /// This is an integer flag, kept consistent with the other Minore3Anni slots.
    /// </summary>
    public int? FamiliariAltroswMinore3Anni9
    {
        get
        {
            return familiarialtroswminore3anni9;
        }
        set
        {
            familiarialtroswminore3anni9 = value;
            OnPropertyChanged("FamiliariAltroswMinore3Anni9");
        }
    }




    /// <summary>
    /// per il familiare a carico n. 9 del Dichiarante (tabella 1) 
    /// per 4 figli a carico 
    /// </summary>
    [CifreIntere(7)]
    [CifreDecimali(2)]
    public decimal? FamiliariAltroPercDetrazione9
    {
        get
        {
            return familiarialtropercdetrazione9;
        }
        set
        {
            familiarialtropercdetrazione9 = value;
            OnPropertyChanged("FamiliariAltroPercDetrazione9");
        }
    }


    /// <summary>
    /// la percentuale di detrazione del familiare  
    /// 4 figli a carico n. indicato è da attribuire al genitore convivente, ex coniuge  
    /// e che ha riconosciuto un assegno di mantenimento per il figlio (tabella 1) 
    /// </summary>
    public bool? FamiliariAltroPercDetraAlternativa9
    {
        get
        {
            return familiarialtropercdetraalternativa9;
        }
        set
        {
            familiarialtropercdetraalternativa9 = value;
            // The notification literal must stay in step with the property name, as in every
            // setter here.
            OnPropertyChanged("FamiliariAltroPercDetraAlternativa9");
        }
    }


    /// <summary>
    /// The four unrefunded spouse credits are separate nullable amounts. Null means no value, and a
    /// total computed over them must decide how to treat null.
    /// </summary>
    public decimal? CreditoIrpefNonRimborsatoConiuge
    {
        get
        {
            return creditoirpefnonrimborsatoconiuge;
        }
        set
        {
            creditoirpefnonrimborsatoconiuge = value;
            OnPropertyChanged("CreditoIrpefNonRimborsatoConiuge");
        }
    }


    public decimal? CreditoRegionaleNonRimborsatoConiuge
    {
        get
        {
            return creditoregionalenonrimborsatoconiuge;
        }
        set
        {
            creditoregionalenonrimborsatoconiuge = value;
            OnPropertyChanged("CreditoRegionaleNonRimborsatoConiuge");
        }
    }


    public decimal? CreditoComunaleNonRimborsatoConiuge
    {
        get
        {
            return creditocomunalenonrimborsatoconiuge;
        }
        set
        {
            creditocomunalenonrimborsatoconiuge = value;
            OnPropertyChanged("CreditoComunaleNonRimborsatoConiuge");
        }
    }


    public decimal? CreditoCedolareNonRimborsatoConiuge
    {
        get
        {
            return creditocedolarenonrimborsatoconiuge;
        }
        set
        {
            creditocedolarenonrimborsatoconiuge = value;
            OnPropertyChanged("CreditoCedolareNonRimborsatoConiuge");
        }
    }


    /// <summary>
    /// This amount is stored with no digit limits declared on it, unlike the percentage fields.
    /// </summary>
    public decimal? TFRDestinatoAFondo
    {
        get
        {
            return tfrdestinatoafondo;
        }
        set
        {
            tfrdestinatoafondo = value;
            OnPropertyChanged("TFRDestinatoAFondo");
        }
    }


    /// <summary>
    /// This overall flag is a separate field from the twelve numbered flags that follow. Setting it
    /// never changes them, and setting them never changes it.
    /// </summary>
    public bool? INPDAPUniemensTutti
    {
        get
        {
            return inpdapuniemenstutti;
        }
        set
        {
            inpdapuniemenstutti = value;
            OnPropertyChanged("INPDAPUniemensTutti");
        }
    }


    /// <summary>
    /// The numbered flags 01 to 12 each notify on their own, so setting all twelve raises twelve
    /// notifications.
    /// </summary>
    public bool? INPDAPUniemens01
    {
        get
        {
            return inpdapuniemens01;
        }
        set
        {
            inpdapuniemens01 = value;
            OnPropertyChanged("INPDAPUniemens01");
        }
    }


    public bool? INPDAPUniemens02
    {
        get
        {
            return inpdapuniemens02;
        }
        set
        {
            inpdapuniemens02 = value;
            OnPropertyChanged("INPDAPUniemens02");
        }
    }


    public bool? INPDAPUniemens03
    {
        get
        {
            return inpdapuniemens03;
        }
        set
        {
            inpdapuniemens03 = value;
            OnPropertyChanged("INPDAPUniemens03");
        }
    }


    public bool? INPDAPUniemens04
    {
        get
        {
            return inpdapuniemens04;
        }
        set
        {
            inpdapuniemens04 = value;
            OnPropertyChanged("INPDAPUniemens04");
        }
    }


    public bool? INPDAPUniemens05
    {
        get
        {
            return inpdapuniemens05;
        }
        set
        {
            inpdapuniemens05 = value;
            OnPropertyChanged("INPDAPUniemens05");
        }
    }


    public bool? INPDAPUniemens06
    {
        get
        {
            return inpdapuniemens06;
        }
        set
        {
            inpdapuniemens06 = value;
            OnPropertyChanged("INPDAPUniemens06");
        }
    }


    public bool? INPDAPUniemens07
    {
        get
        {
            return inpdapuniemens07;
        }
        set
        {
            inpdapuniemens07 = value;
            OnPropertyChanged("INPDAPUniemens07");
        }
    }


    public bool? INPDAPUniemens08
    {
        get
        {
            return inpdapuniemens08;
        }
        set
        {
            inpdapuniemens08 = value;
            OnPropertyChanged("INPDAPUniemens08");
        }
    }


    public bool? INPDAPUniemens09
    {
        get
        {
            return inpdapuniemens09;
        }
        set
        {
            inpdapuniemens09 = value;
            OnPropertyChanged("INPDAPUniemens09");
        }
    }


    public bool? INPDAPUniemens10
    {
        get
        {
            return inpdapuniemens10;
        }
        set
        {
            inpdapuniemens10 = value;
            OnPropertyChanged("INPDAPUniemens10");
        }
    }


    public bool? INPDAPUniemens11
    {
        get
        {
            return inpdapuniemens11;
        }
        set
        {
            inpdapuniemens11 = value;
            OnPropertyChanged("INPDAPUniemens11");
        }
    }


    public bool? INPDAPUniemens12
    {
        get
        {
            return inpdapuniemens12;
        }
        set
        {
            inpdapuniemens12 = value;
            OnPropertyChanged("INPDAPUniemens12");
        }
    }


    /// <summary>
    /// The code is a short? and stored as given. Null means no code was chosen.
    /// </summary>
    public short? CodiceBonusAltro
    {
        get
        {
            return codicebonusaltro;
        }
        set
        {
            codicebonusaltro = value;
            OnPropertyChanged("CodiceBonusAltro");
        }
    }


    /// <summary>
    /// The bonus amounts paid, not paid and recovered are stored independently, and no relation
    /// between them is enforced here.
    /// </summary>
    public decimal? BonusErogatoAltro
    {
        get
        {
            return bonuserogatoaltro;
        }
        set
        {
            bonuserogatoaltro = value;
            OnPropertyChanged("BonusErogatoAltro");
        }
    }


    public decimal? BonusNonErogatoAltro
    {
        get
        {
            return bonusnonerogatoaltro;
        }
        set
        {
            bonusnonerogatoaltro = value;
            OnPropertyChanged("BonusNonErogatoAltro");
        }
    }


    public decimal? BonusRecuperatoAltro
    {
        get
        {
            return bonusrecuperatoaltro;
        }
        set
        {
            bonusrecuperatoaltro = value;
            OnPropertyChanged("BonusRecuperatoAltro");
        }
    }


    /// <summary>
    /// This tax code has no declared length limit, unlike the dependents' codes.
    /// </summary>
    public string CodiceFiscaleBonusAltro
    {
        get
        {
            return codicefiscalebonusaltro;
        }
        set
        {
            codicefiscalebonusaltro = value;
            OnPropertyChanged("CodiceFiscaleBonusAltro");
        }
    }


    public decimal? RedditiDetrazioniTempoDeterminato
    {
        get
        {
            return redditidetrazionitempodeterminato;
        }
        set
        {
            redditidetrazionitempodeterminato = value;
            OnPropertyChanged("RedditiDetrazioniTempoDeterminato");
        }
    }


    /// <summary>
    /// The property name starts with a lowercase letter. The notification literal must keep that
    /// exact casing for bindings to match.
    /// </summary>
    public bool? swInForza3112
    {
        get
        {
            return swinforza3112;
        }
        set
        {
            swinforza3112 = value;
            OnPropertyChanged("swInForza3112");
        }
    }


    /// <summary>
    /// This is typed string although the sw prefix elsewhere marks bool? flags, so readers must not
    /// parse it as a boolean.
    /// </summary>
    public string swPeriodiParticolari
    {
        get
        {
            return swperiodiparticolari;
        }
        set
        {
            swperiodiparticolari = value;
            OnPropertyChanged("swPeriodiParticolari");
        }
    }


    public bool? AssistenzaFiscaleswDiretta
    {
        get
        {
            return assistenzafiscaleswdiretta;
        }
        set
        {
            assistenzafiscaleswdiretta = value;
            OnPropertyChanged("AssistenzaFiscaleswDiretta");
        }
    }


    /// <summary>
    /// The three supplementary-pension tax codes are parallel slots with no declared length limit.
    /// </summary>
    public string PrevidenzaCompCodiceFiscale1
    {
        get
        {
            return previdenzacompcodicefiscale1;
        }
        set
        {
            previdenzacompcodicefiscale1 = value;
            OnPropertyChanged("PrevidenzaCompCodiceFiscale1");
        }
    }


    public string PrevidenzaCompCodiceFiscale2
    {
        get
        {
            return previdenzacompcodicefiscale2;
        }
        set
        {
            previdenzacompcodicefiscale2 = value;
            OnPropertyChanged("PrevidenzaCompCodiceFiscale2");
        }
    }


    public string PrevidenzaCompCodiceFiscale3
    {
        get
        {
            return previdenzacompcodicefiscale3;
        }
        set
        {
            previdenzacompcodicefiscale3 = value;
            OnPropertyChanged("PrevidenzaCompCodiceFiscale3");
        }
    }


    /// <summary>
    /// Each deductible-charge code pairs with the amount of the same index. Setting one never
    /// touches the other, so keep the pairs in step when editing.
    /// </summary>
    public short? CodiceOnereDeducibile1
    {
        get
        {
            return codiceonerededucibile1;
        }
        set
        {
            codiceonerededucibile1 = value;
            OnPropertyChanged("CodiceOnereDeducibile1");
        }
    }


    /// <summary>
    /// This amount belongs with CodiceOnereDeducibile1.
    /// </summary>
    public decimal? ImportoOnereDeducibile1
    {
        get
        {
            return importoonerededucibile1;
        }
        set
        {
            importoonerededucibile1 = value;
            OnPropertyChanged("ImportoOnereDeducibile1");
        }
    }


    /// <summary>
    /// This code pairs with ImportoOnereDeducibile2.
    /// </summary>
    public short? CodiceOnereDeducibile2
    {
        get
        {
            return codiceonerededucibile2;
        }
        set
        {
            codiceonerededucibile2 = value;
            OnPropertyChanged("CodiceOnereDeducibile2");
        }
    }


    public decimal? ImportoOnereDeducibile2
    {
        get
        {
            return importoonerededucibile2;
        }
        set
        {
            importoonerededucibile2 = value;
            OnPropertyChanged("ImportoOnereDeducibile2");
        }
    }


    /// <summary>
    /// This code pairs with ImportoOnereDeducibile3.
    /// </summary>
    public short? CodiceOnereDeducibile3
    {
        get
        {
            return codiceonerededucibile3;
        }
        set
        {
            codiceonerededucibile3 = value;
            OnPropertyChanged("CodiceOnereDeducibile3");
        }
    }


    public decimal? ImportoOnereDeducibile3
    {
        get
        {
            return importoonerededucibile3;
        }
        set
        {
            importoonerededucibile3 = value;
            OnPropertyChanged("ImportoOnereDeducibile3");
        }
    }


    /// <summary>
    /// This is a separate amount from the three indexed charges and is not summed into them here.
    /// </summary>
    public decimal? OneriDeducibiliSommeRestituite
    {
        get
        {
            return onerideducibilisommerestituite;
        }
        set
        {
            onerideducibilisommerestituite = value;
            OnPropertyChanged("OneriDeducibiliSommeRestituite");
        }
    }


    public decimal? OneriDeducibiliResiduoAnnoPrecedente
    {
        get
        {
            return onerideducibiliresiduoannoprecedente;
        }
        set
        {
            onerideducibiliresiduoannoprecedente = value;
            OnPropertyChanged("OneriDeducibiliResiduoAnnoPrecedente");
        }
    }
    /// <summary>
    /// riquadro Campione del quadro CU
    /// </summary>
    public decimal? CampioneLavoroDipendente
    {
        get
        {
            return campionelavorodipendente;
        }
        set
        {
            campionelavorodipendente = value;
            OnPropertyChanged("CampioneLavoroDipendente");
        }
    }
    /// <summary>
    /// riquadro Campione del quadro CU
    /// </summary>
    public decimal? CampionePensione
    {
        get
        {
            return campionepensione;
        }
        set
        {
            campionepensione = value;
            OnPropertyChanged("CampionePensione");
        }
    }
    /// <summary>
    /// Indica la fattispecie in cui rientrano i redditi esenti
    /// </summary>
    public string RedditiEsentiCodice2
    {
        get
        {
            return redditiesenticodice2;
        }
        set
        {
            redditiesenticodice2 = value;
            OnPropertyChanged("RedditiEsentiCodice2");
        }
    }
    /// <summary>
    /// Indica il  relativo ammontare
    /// </summary>
    public decimal? RedditiEsenti2
    {
        get
        {
            return redditiesenti2;
        }
        set
        {
            redditiesenti2 = value;
            OnPropertyChanged("RedditiEsenti2");
        }
    }
    /// <summary>
    /// il modello 730, campo 5 rigo A4 della CASELLA "Quota TRF tassata con aliquota ordinaria"
    ///       la quota del TFR tassato separatamente in misura piena relativa agli anni precedenti a quello in cui avviene il conguaglio.
    /// </summary>
    public decimal? AltriDatiQuotaTFR
    {
        get
        {
            return altridatiquotatfr;
        }
        set
        {
            altridatiquotatfr = value;
            OnPropertyChanged("AltriDatiQuotaTFR");
        }
    }
    /// <summary>
    /// dati del quadro CU  RIGO K1 - casella LORDO
    /// </summary>
    public decimal? RedditoConguagliato2
    {
        get
        {
            return redditoconguagliato2;
        }
        set
        {
            redditoconguagliato2 = value;
            OnPropertyChanged("RedditoConguagliato2");
        }
    }
    /// <summary>
    /// This flag is independent of OperazioniStraordinarieCodiceFiscale. Setting one does not
    /// require or clear the other.
    /// </summary>
    public bool? OperazioniStraordinarieVedereIstruzioni
    {
        get
        {
            return operazionistraordinarievedereistruzioni;
        }
        set
        {
            operazionistraordinarievedereistruzioni = value;
            OnPropertyChanged("OperazioniStraordinarieVedereIstruzioni");
        }
    }
    /// <summary>
    /// ulteriori dati relativi allAcconto IRPEF
    /// </summary>
    public decimal? AccontoTassSepNonTrattenuta
    {
        get
        {
            return accontotasssepnontrattenuta;
        }
        set
        {
            accontotasssepnontrattenuta = value;
            OnPropertyChanged("AccontoTassSepNonTrattenuta");
        }
    }
    /// <summary>
    /// ulteriori dati obbligatori acconto IRPEF
    /// </summary>
    public bool? swMinorAccontoIrpefDichiarante
    {
        // The declarant's flag and the spouse's flag for the same down payment are separate
        // properties, and neither updates the other.
        get
        {
            return swminoraccontoirpefdichiarante;
        }
        set
        {
            swminoraccontoirpefdichiarante = value;
            OnPropertyChanged("swMinorAccontoIrpefDichiarante");
        }
    }
    /// <summary>
    /// ulteriori dati obbligatori acconto IRPEF
    /// </summary>
    public bool? swMinorAccontoCedolareDichiarante
    {
        get
        {
            return swminoraccontocedolaredichiarante;
        }
        set
        {
            swminoraccontocedolaredichiarante = value;
            OnPropertyChanged("swMinorAccontoCedolareDichiarante");
        }
    }
    /// <summary>
    /// Dichiarante
    /// </summary>
    public decimal? InteressiRateazioneErario
    {
        // The six interest fields split into instalment interest and correction interest, each for
        // treasury, region and municipality. All are nullable and independent.
        get
        {
            return interessirateazioneerario;
        }
        set
        {
            interessirateazioneerario = value;
            OnPropertyChanged("InteressiRateazioneErario");
        }
    }
    /// <summary>
    /// Dichiarante
    /// </summary>
    public decimal? InteressiRateazioneRegione
    {
        get
        {
            return interessirateazioneregione;
        }
        set
        {
            interessirateazioneregione = value;
            OnPropertyChanged("InteressiRateazioneRegione");
        }
    }
    /// <summary>
    /// Dichiarante
    /// </summary>
    public decimal? InteressiRateazioneComune
    {
        get
        {
            return interessirateazionecomune;
        }
        set
        {
            interessirateazionecomune = value;
            OnPropertyChanged("InteressiRateazioneComune");
        }
    }
    /// <summary>
    /// Dichiarante
    /// </summary>
    public decimal? InteressiRettificaErario
    {
        get
        {
            return interessirettificaerario;
        }
        set
        {
            interessirettificaerario = value;
            OnPropertyChanged("InteressiRettificaErario");
        }
    }
    /// <summary>
    /// Dichiarante
    /// </summary>
    public decimal? InteressiRettificaRegione
    {
        get
        {
            return interessirettificaregione;
        }
        set
        {
            interessirettificaregione = value;
            OnPropertyChanged("InteressiRettificaRegione");
        }
    }
    /// <summary>
    /// Dichiarante
    /// </summary>
    public decimal? InteressiRettificaComune
    {
        get
        {
            return interessirettificacomune;
        }
        set
        {
            interessirettificacomune = value;
            OnPropertyChanged("InteressiRettificaComune");
        }
    }
    /// <summary>
    /// Coniuge
    /// </summary>
    public bool? swMinorAccontoIrpefConiuge
    {
        // This is the spouse counterpart of swMinorAccontoIrpefDichiarante.
        get
        {
            return swminoraccontoirpefconiuge;
        }
        set
        {
            swminoraccontoirpefconiuge = value;
            OnPropertyChanged("swMinorAccontoIrpefConiuge");
        }
    }
    /// <summary>
    /// Coniuge
    /// </summary>
    public bool? swMinorAccontoCedolareConiuge
    {
        get
        {
            return swminoraccontocedolareconiuge;
        }
        set
        {
            swminoraccontocedolareconiuge = value;
            OnPropertyChanged("swMinorAccontoCedolareConiuge");
        }
    }
    /// <summary>
    /// ALTRI DATI E DOCUMENTI - REDDITI ESENTI, REDDITI SOGGETTI A RITENUTA A TITOLO D’IMPOSTA
    /// E REDDITI NON DEVOLUTI AL COMPUTO DI ACCONTO: ULTERIORI DATI
    /// </summary>
    public string RedditiEsentiCodice1Altro
    {
        // The code and amount of each exempt-income pair are set separately, so keep indexes 1 and
        // 2 matched.
        get
        {
            return redditiesenticodice1altro;
        }
        set
        {
            redditiesenticodice1altro = value;
            OnPropertyChanged("RedditiEsentiCodice1Altro");
        }
    }
    /// <summary>
    /// ALTRI DATI E DOCUMENTI - REDDITI ESENTI, REDDITI SOGGETTI A RITENUTA A TITOLO D’IMPOSTA
    /// E REDDITI NON DEVOLUTI AL COMPUTO DI ACCONTO: ULTERIORI DATI
    /// </summary>
    public decimal? RedditiEsentiAmmontare1Altro
    {
        get
        {
            return redditiesentiammontare1altro;
        }
        set
        {
            redditiesentiammontare1altro = value;
            OnPropertyChanged("RedditiEsentiAmmontare1Altro");
        }
    }
    /// <summary>
    /// ALTRI DATI E DOCUMENTI - REDDITI ESENTI, REDDITI SOGGETTI A RITENUTA A TITOLO D’IMPOSTA
    /// E REDDITI NON DEVOLUTI AL COMPUTO DI ACCONTO: ULTERIORI DATI
    /// </summary>
    public string RedditiEsentiCodice2Altro
    {
        get
        {
            return redditiesenticodice2altro;
        }
        set
        {
            redditiesenticodice2altro = value;
            OnPropertyChanged("RedditiEsentiCodice2Altro");
        }
    }
    /// <summary>
    /// ALTRI DATI E DOCUMENTI - REDDITI ESENTI, REDDITI SOGGETTI A RITENUTA A TITOLO D’IMPOSTA
    /// E REDDITI NON DEVOLUTI AL COMPUTO DI ACCONTO: ULTERIORI DATI
    /// </summary>
    public decimal? RedditiEsentiAmmontare2Altro
    {
        get
        {
            return redditiesentiammontare2altro;
        }
        set
        {
            redditiesentiammontare2altro = value;
            OnPropertyChanged("RedditiEsentiAmmontare2Altro");
        }
    }
    /// <summary>
    /// This is stored as given and has no declared length limit.
    /// </summary>
    public string OperazioniStraordinarieCodiceFiscale
    {
        get
        {
            return operazionistraordinariecodicefiscale;
        }
        set
        {
            operazionistraordinariecodicefiscale = value;
            OnPropertyChanged("OperazioniStraordinarieCodiceFiscale");
        }
    }
    /// <summary>
    /// The AltriEnti fields describe one other contribution body. Amounts due, withheld and paid
    /// are stored independently, and their totals are not reconciled here.
    /// </summary>
    public string AltriEntiEnte
    {
        get
        {
            return altrientiente;
        }
        set
        {
            altrientiente = value;
            OnPropertyChanged("AltriEntiEnte");
        }
    }
    public string AltriEntiCodiceAzienda
    {
        get
        {
            return altrienticodiceazienda;
        }
        set
        {
            altrienticodiceazienda = value;
            OnPropertyChanged("AltriEntiCodiceAzienda");
        }
    }
    public string AltriEntiCategoria
    {
        get
        {
            return altrienticategoria;
        }
        set
        {
            altrienticategoria = value;
            OnPropertyChanged("AltriEntiCategoria");
        }
    }
    public decimal? AltriEntiImponibile
    {
        get
        {
            return altrientiimponibile;
        }
        set
        {
            altrientiimponibile = value;
            OnPropertyChanged("AltriEntiImponibile");
        }
    }
    public decimal? AltriEntiContributiDovuti
    {
        get
        {
            return altrienticontributidovuti;
        }
        set
        {
            altrienticontributidovuti = value;
            OnPropertyChanged("AltriEntiContributiDovuti");
        }
    }
    public decimal? AltriEntiContributiTrattenuti
    {
        get
        {
            return altrienticontributitrattenuti;
        }
        set
        {
            altrienticontributitrattenuti = value;
            OnPropertyChanged("AltriEntiContributiTrattenuti");
        }
    }
    public decimal? AltriEntiContributiVersati
    {
        get
        {
            return altrienticontributiversati;
        }
        set
        {
            altrienticontributiversati = value;
            OnPropertyChanged("AltriEntiContributiVersati");
        }
    }
    /// <summary>
    /// This flag and AltriEntiImportoAltriContributi are independent. An amount can be kept while
    /// the flag is false or null.
    /// </summary>
    public bool? AltriEntiswAltriContributi
    {
        get
        {
            return altrientiswaltricontributi;
        }
        set
        {
            altrientiswaltricontributi = value;
            OnPropertyChanged("AltriEntiswAltriContributi");
        }
    }
    public decimal? AltriEntiImportoAltriContributi
    {
        get
        {
            return altrientiimportoaltricontributi;
        }
        set
        {
            altrientiimportoaltricontributi = value;
            OnPropertyChanged("AltriEntiImportoAltriContributi");
        }
    }
    /// <summary>
    /// The TD variants are separate from CampioneLavoroDipendente and are not derived from it.
    /// </summary>
    public decimal? CampioneLavoroDipendenteTD
    {
        get
        {
            return campionelavorodipendentetd;
        }
        set
        {
            campionelavorodipendentetd = value;
            OnPropertyChanged("CampioneLavoroDipendenteTD");
        }
    }
    public decimal? RedditiFrontalieriTD
    {
        get
        {
            return redditifrontalieritd;
        }
        set
        {
            redditifrontalieritd = value;
            OnPropertyChanged("RedditiFrontalieriTD");
        }
    }
    /// <summary>
    /// This is stored unvalidated and has no declared length limit.
    /// </summary>
    public string AltriEntiCodiceFiscale
    {
        get
        {
            return altrienticodicefiscale;
        }
        set
        {
            altrienticodicefiscale = value;
            OnPropertyChanged("AltriEntiCodiceFiscale");
        }
    }
    public string AltriEntiDenominazione
    {
        get
        {
            return altrientidenominazione;
        }
        set
        {
            altrientidenominazione = value;
            OnPropertyChanged("AltriEntiDenominazione");
        }
    }
}
