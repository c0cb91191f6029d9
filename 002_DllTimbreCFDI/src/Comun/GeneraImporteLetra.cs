namespace SynoNor.Comun.Metodos.Comun
{
    /// <summary>
    /// Importe con letra: la parte entera de una cantidad en palabras ("Mil Doscientos Treinta y Cuatro").
    /// </summary>
    public class GeneraImporteLetra
    {
        // Apocopated forms ("Un", "Veintiún"), since the words come before "Pesos", "Mil" or "Millones".
        static readonly string[] unidades =
        {
            "", "Un", "Dos", "Tres", "Cuatro", "Cinco", "Seis", "Siete", "Ocho", "Nueve",
            "Diez", "Once", "Doce", "Trece", "Catorce", "Quince", "Dieciséis", "Diecisiete", "Dieciocho", "Diecinueve",
            "Veinte", "Veintiún", "Veintidós", "Veintitrés", "Veinticuatro", "Veinticinco", "Veintiséis", "Veintisiete", "Veintiocho", "Veintinueve"
        };

        static readonly string[] decenas = { "", "", "", "Treinta", "Cuarenta", "Cincuenta", "Sesenta", "Setenta", "Ochenta", "Noventa" };

        static readonly string[] centenas = { "", "Ciento", "Doscientos", "Trescientos", "Cuatrocientos", "Quinientos", "Seiscientos", "Setecientos", "Ochocientos", "Novecientos" };

        /// <summary>
        /// El número en palabras; 0 es "Cero".
        /// </summary>
        public string convertirLetras(int numero)
        {
            return numero == 0 ? "Cero" : letras(numero);
        }

        static string letras(int n)
        {
            if (n >= 1000000)
                return junta(n / 1000000 == 1 ? "Un Millón" : letras(n / 1000000) + " Millones", letras(n % 1000000));
            if (n >= 1000)
                return junta(n / 1000 == 1 ? "Mil" : letras(n / 1000) + " Mil", letras(n % 1000));
            if (n >= 100)
                return n == 100 ? "Cien" : junta(centenas[n / 100], letras(n % 100));
            if (n >= 30)
                return n % 10 == 0 ? decenas[n / 10] : decenas[n / 10] + " y " + unidades[n % 10];
            return unidades[n];
        }

        static string junta(string mayor, string resto)
        {
            return resto.Length == 0 ? mayor : mayor + " " + resto;
        }
    }
}
