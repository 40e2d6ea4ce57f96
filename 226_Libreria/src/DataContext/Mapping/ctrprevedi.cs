/*
 * Maps a row linked to one level through IdLivello and stores its value as decimal(7,2), so at
 * most 99999.99 with two decimals.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ctrprevedi : IEntityTypeConfiguration<Model.ctrprevedi>
    {
        public void Configure(EntityTypeBuilder<Model.ctrprevedi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.livelli)
               .WithMany(z => z.ctrprevedi)
               .HasForeignKey(z => z.IdLivello);


            modelBuilder.Property(x => x.Valore).HasPrecision(7, 2);

        }
    }
}
