/*
 * Pairs a subject name with a school-type string, built by one constructor that resets the struct
 * and sets both fields.
 */
using System;
using System.Windows.Forms;

namespace CALRIRIA.STRUTTURE.Statistiche
{
    public struct Materie
    {
        public String Materia;

        public String TipoScuola;
      
        public Materie(String iMateria, String iTipoScuola)
        {
            this = new Materie();
			this.Materia = iMateria;
			this.TipoScuola = iTipoScuola;
        }



  

    }
}
