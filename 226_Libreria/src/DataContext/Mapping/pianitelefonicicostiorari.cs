/*
 * Links each pianitelefonicicostiorari row to its pianitelefonicicosti parent through
 * IdPianiTelefoniciCosti and fixes the precision of its four cost columns.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class pianitelefonicicostiorari :
        IEntityTypeConfiguration<Libreria.Model.pianitelefonicicostiorari>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.pianitelefonicicostiorari> modelBuilder)
        {
            modelBuilder
                .HasOne( z => z.pianitelefonicicosti)
                .WithMany( z => z.pianitelefonicicostiorari)
                .HasForeignKey( z => z.IdPianiTelefoniciCosti);

            // Precision 6 with scale 4 leaves two integer digits, so each of the four costs holds
            // at most 99.9999, for example 0.1234.
            modelBuilder.Property(x=>x.Costo1)
                .HasPrecision(6, 4);
            
            modelBuilder.Property(x=>x.Costo2)
                .HasPrecision(6, 4);
            
            modelBuilder.Property(x=>x.Costo3)
                .HasPrecision(6, 4);
            
            modelBuilder.Property(x=>x.Costo4)
                .HasPrecision(6, 4);

        }
    }
}
