/*
 * Maps rapportipelrelixnti as a link between a rapportilavorovarianti row and a ritenuteenti row,
 * each through its own foreign key. Both parents list these rows in a rapportipelrelixnti
 * collection.
 */
namespace Libreria.DataContext.Mapping
{
    using Microsoft.EntityFrameworkCore.Metadata.Builders;
    using Libreria.Model;

    public class rapportipelrelixnti : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.rapportipelrelixnti>
    {
        
        public void Configure(EntityTypeBuilder<Libreria.Model.rapportipelrelixnti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.rapportilavorovarianti)
                            .WithMany(z => z.rapportipelrelixnti)
                            .HasForeignKey(z => z.IdRapportilavorovarianti);

            // IdRitenuta is the key to ritenuteenti, configured separately from the variant link
            // above.
            modelBuilder.HasOne(z => z.ritenuteenti)
                            .WithMany(z => z.rapportipelrelixnti)
                            .HasForeignKey(z => z.IdRitenuta);
        }
    }
}
