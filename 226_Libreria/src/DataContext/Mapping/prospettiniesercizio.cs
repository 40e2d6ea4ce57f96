/*
 * Maps each prospettiniesercizio row to its parent prospettini through IdProspetto, the same link
 * prospettini declares from the other side; changing one side alone would leave the two out of
 * step.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class prospettiniesercizio : IEntityTypeConfiguration<Libreria.Model.prospettiniesercizio>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.prospettiniesercizio> modelBuilder)
        {

            modelBuilder.HasOne<Libreria.Model.prospettini>(z => z.prospettini).
            WithMany(z => z.prospettiniesercizio).
            HasForeignKey(z => z.IdProspetto);


        }
    }

}
