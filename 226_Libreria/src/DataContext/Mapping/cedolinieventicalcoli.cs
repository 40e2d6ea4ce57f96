/*
 * Maps cedolinieventicalcoli rows for Entity Framework Core. Each row belongs to one
 * cedolinieventi event and one cedolini record and is the parent of autorizzazionecigdettaglio
 * rows keyed by IdCedoliniEventiCalcoli. Eight decimal amounts get fixed precision.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class cedolinieventicalcoli : IEntityTypeConfiguration<Model.cedolinieventicalcoli>
{
    /// <summary>
    /// The event link configured here is the same relationship that cedolinieventi declares with
    /// HasMany, so the navigation names and IdCedoliniEventi must match in both classes.
    /// </summary>
    public void Configure(EntityTypeBuilder<Model.cedolinieventicalcoli> modelBuilder)
    {
        // Relationships

        modelBuilder.HasOne(z => z.cedolinieventi)
            .WithMany(z => z.cedolinieventicalcoli)
            .HasForeignKey(z => z.IdCedoliniEventi);

        // A calculation links both to bridator event and directly to the payslip, so the two keys are
        // stored side by side and nothing here makes them agree.
        modelBuilder.HasOne(z => z.cedolini)
            .WithMany(z => z.cedolinieventicalcoli)
            .HasForeignKey(z => z.IdCedolini);

        modelBuilder.HasMany(z => z.autorizzazionecigdettaglio)
            .WithOne(z => z.cedolinieventicalcoli)
            .HasForeignKey(z => z.IdCedoliniEventiCalcoli);
        
        // Precision 6 with scale 2 caps these amounts at 9999.99, while MoltiplicatoreIntegrazione
        // and AssenzaLavoro, at precision 5, stop at 999.99.
        modelBuilder.Property(x => x.ImportoIndennita).HasPrecision(6, 2);
        modelBuilder.Property(x => x.ImportoIntegrazione).HasPrecision(6, 2);
        modelBuilder.Property(x => x.MoltiplicatoreIntegrazione).HasPrecision(5
            , 2);
        modelBuilder.Property(x => x.ImportoTrattenuto).HasPrecision(6, 2);
        modelBuilder.Property(x => x.AssenzaLavoro).HasPrecision(5, 2);
        modelBuilder.Property(x => x.MaternitaDlgs151).HasPrecision(6, 2);
        modelBuilder.Property(x => x.ImportoCarenzaInfortunio).HasPrecision(6, 
            2);
        modelBuilder.Property(x => x.MancatoLavoro).HasPrecision(6, 2);
        
    }
}
