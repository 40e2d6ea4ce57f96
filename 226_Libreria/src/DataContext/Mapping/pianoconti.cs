/*
 * Sets the links of a pianoconti row: one parent in schedecontabili and eight dependent
 * relationships. Several dependents point at this table through keys that do not follow the IdX
 * pattern, such as StrutturaBilancio, ContoCliente and Conto. Each key is therefore named
 * explicitly, because convention would not find it.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class pianoconti :
        IEntityTypeConfiguration<Libreria.Model.pianoconti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.pianoconti> modelBuilder)
        {
            modelBuilder
                .HasOne( z => z.schedecontabili)
                .WithMany( z => z.pianoconti)
                .HasForeignKey( z => z.IdSchedeContabili);

            // aziende reference this table through StrutturaBilancio, which EF Core would not
            // recognise as a foreign key from its name.
            modelBuilder
                .HasMany( z => z.aziende)
                .WithOne( z => z.pianoconti)
                .HasForeignKey( z => z.StrutturaBilancio);

            // settoriattivita holds three keys into this table: ContoCliente, ContoFornitore and
            // ContoSocio. Each gets a suffixed navigation pair, because with shared names EF Core
            // could not tell which key backs which navigation.
            modelBuilder
                .HasMany( z => z.settoriattivita_ContoCliente)
                .WithOne( z => z.pianoconti_ContoCliente)
                .HasForeignKey( z => z.ContoCliente);

            modelBuilder
                .HasMany( z => z.settoriattivita_ContoFornitore)
                .WithOne( z => z.pianoconti_ContoFornitore)
                .HasForeignKey( z => z.ContoFornitore);

            modelBuilder
                .HasMany( z => z.settoriattivita_ContoSocio)
                .WithOne( z => z.pianoconti_ContoSocio)
                .HasForeignKey( z => z.ContoSocio);

            // modellicontabiliconti and budgetcontabconti below both use IdPianoConti, which does
            // not clash because each key lives on a different dependent table.
            modelBuilder
                .HasMany( z => z.modellicontabiliconti)
                .WithOne( z => z.pianoconti)
                .HasForeignKey( z => z.IdPianoConti);

            // A sector account row references this table twice, through IdStruttura and Conto, so
            // each needs bridator own navigation pair.
            modelBuilder
                .HasMany( z => z.settoriattivitaconti_IdStruttura)
                .WithOne( z => z.pianoconti_IdStruttura)
                .HasForeignKey( z => z.IdStruttura);
                    
            modelBuilder
                .HasMany( z => z.settoriattivitaconti_Conto)
                .WithOne( z => z.pianoconti_Conto)
                .HasForeignKey( z => z.Conto);

            modelBuilder
                .HasMany( z => z.budgetcontabconti)
                .WithOne( z => z.pianoconti)
                .HasForeignKey( z => z.IdPianoConti);

        }
    }
}
