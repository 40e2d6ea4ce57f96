/*
 * Configures the lavorazione entity so each row refers to an assegnazioni row through
 * IdAssegnazione, and that row exposes its lavorazione rows as a collection; everything else comes
 * from EF conventions.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.DataContext.Mapping
{
    public class lavorazione : IEntityTypeConfiguration<Libreria.Model.lavorazione>
    {
  

        #region Public Members
        public void Configure(EntityTypeBuilder<Libreria.Model.lavorazione> modelBuilder)
        {
            modelBuilder.HasOne(z => z.assegnazioni).WithMany(z => z.lavorazione).HasForeignKey(z => z.IdAssegnazione);
      
           
        }
        #endregion
    }

}
