using System;
using System.IO;
using System.Text;
using System.Security.Cryptography;

namespace SecureOnCloudClient
{
    class CEnc
    {
        //Clase encargada de encriptar y desencriptar mensajes. Se usa el algoritmo Rijndael
        static string fraseDePaso = "<PASSPHRASE>";
        static string valorDeSalto = "<SALT>";
        static string algoritmoHash = "MD5";
        static int iteracionesPassword = 2; //multiples entradas calienta el password
        static string vectorInicial = "@1C2c3F5e5F8g7H8"; // 16 caracteres.
        static int keySize = 256;


        public static string SEncrypt(string sText)
        {
            string esEncriptado = EncriptarConRijndael(sText, fraseDePaso, valorDeSalto, algoritmoHash, iteracionesPassword, vectorInicial, keySize);
            return esEncriptado;
        }

        public static string SDecrypt(string sText)
        {
            string esDesEncriptado = DesencriptarConRijndael(sText, fraseDePaso, valorDeSalto, algoritmoHash, iteracionesPassword, vectorInicial, keySize);
            return esDesEncriptado;
        }

        // Encriptar
        private static string EncriptarConRijndael(string textoAEncriptar, string fraseDePaso, string valorDeSalto, string AlgoritmoHash, int iteracionesPassword, string vectorInicial, int keySize)
        {
            // convierto los datos en bytes
            var vectorInicialbytes = Encoding.ASCII.GetBytes(vectorInicial);
            var saltValueBytes = Encoding.ASCII.GetBytes(valorDeSalto);
            var textoAEncriptarBytes = Encoding.UTF8.GetBytes(textoAEncriptar);

            //Objeto PasswordDeriveBytes que realizará la operacion de derivacion de la clave a partir del password
            var password = new PasswordDeriveBytes(fraseDePaso, saltValueBytes, AlgoritmoHash, iteracionesPassword);

            // Obtiene la clave  derivada del password. 
            byte[] keyBytes = password.GetBytes(keySize / 8);

            var rijndaelManaged = new RijndaelManaged();

            // Seteo el modo de encriptación en CBC
            rijndaelManaged.Mode = CipherMode.CBC;

            ICryptoTransform encryptor =  rijndaelManaged.CreateEncryptor(keyBytes, vectorInicialbytes);
            var memoryStream = new MemoryStream();
            var cryptoStream = new CryptoStream(memoryStream, encryptor, CryptoStreamMode.Write);

            //encripto los bytes enviandolos al memostream.
            cryptoStream.Write(textoAEncriptarBytes, 0, textoAEncriptarBytes.Length);
            cryptoStream.FlushFinalBlock();
            byte[] encriptobytes = memoryStream.ToArray();
            memoryStream.Close();
            cryptoStream.Close();

            // Convierto a base 64 para poder enviarlo.
            string encriptado = Convert.ToBase64String(encriptobytes);

            return encriptado;
        }


        // Desencriptar
        private static string DesencriptarConRijndael(string textoEncriptado, string fraseDePaso, string valorDeSalto, string AlgoritmoHash, int iteracionesPassword, string vectorInicial, int keySize)
        {
            // convierto los datos en bytes
            var vectorInicialbytes = Encoding.ASCII.GetBytes(vectorInicial);
            var saltValueBytes = Encoding.ASCII.GetBytes(valorDeSalto);
            var textoDesconocidoEncriptadoBytes = Convert.FromBase64String(textoEncriptado);

            // Objeto PasswordDeriveBytes que realizará la operacion de derivacion de la clave a partir del password
            var password = new PasswordDeriveBytes(fraseDePaso, saltValueBytes, AlgoritmoHash, iteracionesPassword);

            // Obtiene la clave  derivada del password. 
            byte[] keyBytes = password.GetBytes(keySize / 8);

            var rijndaelManaged = new RijndaelManaged();

            // Seteo el modo de encriptación en CBC
            rijndaelManaged.Mode = CipherMode.CBC;

            ICryptoTransform decryptor = rijndaelManaged.CreateDecryptor(keyBytes, vectorInicialbytes);
            var memoryStream = new MemoryStream(textoDesconocidoEncriptadoBytes);
            var cryptoStream = new CryptoStream(memoryStream, decryptor, CryptoStreamMode.Read);

            var bytesDesconocidos = new byte[textoDesconocidoEncriptadoBytes.Length];

            // Lee los bytes desencriptados.
            int cantCaracteresDevueltos = cryptoStream.Read(bytesDesconocidos, 0, bytesDesconocidos.Length);

            memoryStream.Close();
            cryptoStream.Close();

            //convierte a UTF-8 lo desencriptado
            string textoEnclaro = Encoding.UTF8.GetString(bytesDesconocidos, 0, cantCaracteresDevueltos);

            return textoEnclaro;
        }
    }

}
