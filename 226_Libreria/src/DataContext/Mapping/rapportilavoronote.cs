/*
 * Declares only the relationship for note rows: each note references a single employment record
 * through IdRapportoLavoro, and that record reaches its notes through the rapportilavoronote
 * collection.
 */
namespace Libreria.DataContext.Mapping
{
    using Microsoft.EntityFrameworkCore.Metadata.Builders;
    using Libreria.Model;

    public class rapportilavoronote : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.rapportilavoronote>
    {
        
        public void Configure(EntityTypeBuilder<Libreria.Model.rapportilavoronote> modelBuilder)
        {
            modelBuilder.HasOne(z => z.rapportilavoro)
                            .WithMany(z => z.rapportilavoronote)
                            .HasForeignKey(z => z.IdRapportoLavoro);
        }
    }
}
