using System;

namespace Data_Analysis {
    public class Interpolazione {
        #region[ Attributi ]
        private double beta0; //        beta0 = alpha * media y - beta1 * media x
        private double beta1; //        beta1 = Sdi/Sdi^2 
        private double R2; // Coefficiente di correlazione R^2
        private double[] beta0i; // Coefficiente di intercetta della I esima interpolante
        private double[] beta1i; // Coefficiente di Pendenza della I esima interpolante
        private double _devStandard;
        /// <summary>
        /// best m slope 
        /// </summary>
        public double m {
            get {
                return beta1;
            }
        }
        /// <summary>
        ///// bests qintercept
        /// </summary>
        public double q {
            get {
                return beta0;
            }
        }
        /// <summary>
        /// b1 = [n*Sxiyi-(Sxi)*Syi]/[n*Sxi^2 - (Sxi)^2]
        /// b0 = media y - b1*media x
        /// </summary>
        public double b1 {
            get {
                return beta1;
            }
        }
        /// <summary>
        /// bests q_intercepts
        /// </summary>
        public double[] b0i {
            get {
                return beta0i;
            }
        }
        /// <summary>
        /// bests pendenze
        /// </summary>
        public double[] b1i {
            get {
                return beta1i;
            }
        }
        /// <summary>
        /// R^2 coefficiente di correlazione R^2
        /// </summary>
        public double c_det {
            get {
                return R2;
            }
        }
        public double DevStandard {
            get {
                return _devStandard;
            }
        }
        #endregion

        #region[ Metodi ]
        /// <summary>
        /// Documentazione in linguaggio FORTRAN77

        /// c  Esempio numerico di regressione con intercetta.

        /// c  regress e' una subroutine che fa' la regressione lineare
        /// c  mediante il metodo dei minimi quadrati.

        /// c ( per la formula del coefficiente angolare vedi ad es.
        /// c   Spiegel sc 15e sgg.)

        /// c x sono i valori della variabile indipendente
        /// c y sono i valori della variabile dipendente
        /// c n  e' il numero dei dati
        /// c b0 e' il valore del coefficiente di intercetta
        /// c b1 e' il valore del coefficiente angolare
        /// </summary>
        /// <param name="data">riga 0: valori della variabile indipendente, riga 1: valori della variabile dipendente</param>
        public void LinearRegression(double[,] data) {
            // Row 0 of data holds x and row 1 holds y; each column is one observation.
            double[] x = new double[data.GetLength(1)];
            double[] y = new double[data.GetLength(1)];
            int j = 0;

            double xbar = 0, ybar = 0, sxx = 0;
            for (; j < data.GetLength(1); j++) {
                x[j] = data[0, j];
                y[j] = data[1, j];
                xbar = xbar + x[j];
                sxx += (x[j] * x[j]);
                ybar = ybar + y[j];
            }

            // j holds the number of columns here, so an empty array divides by zero and every mean
            // becomes NaN.
            xbar = xbar / j;
            ybar = ybar / j;

            // definisci i valori che servono nel calcolo di r^2 dei due parametri
            double xsyy = 0, ysyy = 0, sxy = 0;

            // compute summary statistics
            for (int i = 0; i < j; i++) {
                xsyy += (x[i] - xbar) * (x[i] - xbar);
                ysyy += (y[i] - ybar) * (y[i] - ybar);
                sxy += (x[i] - xbar) * (y[i] - ybar);
            }

            // print results
            beta1 = sxy / xsyy;
            beta0 = ybar - beta1 * xbar;
            System.Console.WriteLine("Retta interpolatrice: y = " + beta1.ToString() + " * x + " + beta0.ToString());

            // now analyze the errors
            int df = j - 2;

            // calcola i msq
            double RSS = 0.0;   // residual sum of squares
            double TSS = 0.0;   // total sum of squares
            for (int i = 0; i < j; i++) {
                double fit = beta1 * x[i] + beta0;
                RSS += (fit - y[i]) * (fit - y[i]);
                TSS += (fit - ybar) * (fit - ybar);
            }
            // R2 is the explained sum of squares over the total sum of squares; it is NaN when
            // every y is equal, because ysyy is then zero.
            R2 = TSS / ysyy;
            double MSE = RSS / df;       // mean square error

            // calcola errori standard di beta1 e beta0
            double sigma_beta1_2 = MSE / xsyy;
            double sigma_xbar_2 = MSE / j;
            // Var(b0) = Var(ybar) + xbar^2 * Var(b1), which holds because ybar and b1 are
            // uncorrelated. The next line is the same value expanded as MSE * sum(x^2) / (n *
            // Sxx).
            double sigma_beta0_2 = sigma_xbar_2 + xbar * xbar * sigma_beta1_2; // abbiamo dimostrato che x~ e ~b1 sono incorrelati- non si trova nel manuale
            double sigma_beta0_2_2 = MSE * sxx / (j * xsyy);                     // sviluppando il quadrato
            System.Console.WriteLine("R^2                 = " + R2.ToString());
            System.Console.WriteLine("std error of beta_1 = " + Math.Sqrt(sigma_beta1_2).ToString());
            System.Console.WriteLine("std error of beta_0 = " + Math.Sqrt(sigma_beta0_2).ToString());
            System.Console.WriteLine("std error of beta_0 = " + Math.Sqrt(sigma_beta0_2_2).ToString());

        }


        /// <summary>
        /// Documentazione in linguaggio FORTRAN77

        /// c  Esempio numerico di regressione con intercetta.

        /// c  regress e' una subroutine che fa' la regressione lineare
        /// c  mediante il metodo dei minimi quadrati.

        /// c ( per la formula del coefficiente angolare vedi ad es.
        /// c   Spiegel sc 15e sgg.)

        /// c x sono i valori della variabile indipendente
        /// c y sono i valori della variabile dipendente
        /// c n  e' il numero dei dati
        /// c b0 e' il valore del coefficiente di intercetta
        /// c b1 e' il valore del coefficiente angolare
        /// </summary>
        /// <param name="x">sono i valori della variabile indipendente</param>
        /// <param name="y">sono i valori della variabile dipendente</param>
        public void LinearRegression(double[] x, double[] y) {
            try {
                int i = 0;
                double xbar = 0, ybar = 0, sxx = 0;
                // The loop runs to y.Length, so x must have at least as many elements as y. If x
                // is shorter, the exception is swallowed below and the fields keep their earlier
                // values.
                for (; i < y.Length; i++) {
                    xbar = xbar + x[i];
                    sxx += (x[i] * x[i]);
                    ybar = ybar + y[i];
                }

                xbar = xbar / i;
                ybar = ybar / i;

                double xsyy_2 = 0, ysyy = 0, sxy = 0;
                for (int j = 0; j < i; j++) {
                    xsyy_2 += (x[j] - xbar) * (x[j] - xbar);
                    ysyy += (y[j] - ybar) * (y[j] - ybar);
                    sxy += (x[j] - xbar) * (y[j] - ybar);
                }

                beta1 = sxy / xsyy_2;
                beta0 = ybar - beta1 * xbar;

                // now analyze the errors
                int df = i - 2;

                // calcola i msq
                double RSS = 0.0;   // residual sum of squares
                double TSS = 0.0;   // total sum of squares
                for (int j = 0; j < i; j++) {
                    double fit = beta1 * x[j] + beta0;
                    RSS += (fit - y[j]) * (fit - y[j]);
                    TSS += (fit - ybar) * (fit - ybar);
                }
                R2 = TSS / ysyy;
                double MSE = RSS / df;       // mean square error

                // calcola errori standard di beta1 e beta0
                double sigma_beta1_2 = MSE / xsyy_2;
                double sigma_xbar_2 = MSE / i;
                double sigma_beta0_2 = sigma_xbar_2 + xbar * xbar * sigma_beta1_2; // abbiamo dimostrato che x~ e ~b1 sono incorrelati- non si trova nel manuale
                double sigma_beta0_22 = MSE * sxx / (i * xsyy_2);                     // sviluppando il quadrato
                // This is the root mean square of the fitted values about the y mean, not of the
                // residuals. XY_opt minimises it.
                _devStandard = Math.Sqrt(TSS / y.Length);

            } catch (Exception) {


            }
        }



        /// <summary>
        /// Copies columns j0..jf inclusive of every row. For example, j0 = 2 and jf = 5 give 4
        /// columns. The indices must be in range; j0 == jf is rejected.
        /// </summary>
        private double[,] cutData(double[,] data, int j0, int jf) {
            if (j0 >= jf) { throw new ArgumentException("Indici di troncamento inseriti male: il primo deve essere < del secondo"); } else { }
            double[,] datanew = new double[data.GetLength(0), jf - j0 + 1];
            for (int i = 0; i < data.GetLength(0); i++) {
                for (int j = j0; j <= jf; j++) {
                    datanew[i, j - j0] = data[i, j];
                }
            }
            return datanew;
        }


        /// <summary>
        /// Cerca il numero di intervalli ottimali da cui calcolare osservazioni, con cui ottimizzare il coefficiente di determinazione R^2 totale
        /// </summary>
        /// <param name="data">vettori x dx coordinate parallele al fascio geofonico- vettore y tempi associati alla posizione spaziale x</param>
        /// <param name="iPoint">indici corrispondenti agli intervalli</param>
        public void segmentedLRegression(double[,] data, int[] iPoint) {
            int j0 = 0;
            // With k break indices there are k+1 segments and k+1 sets of coefficients. The
            // indices must be strictly increasing.
            beta0i = new double[iPoint.Length + 1];
            beta1i = new double[beta0i.Length];
            int j = 0;
            for (; j < iPoint.Length; j++) {
                double[,] dat = cutData(data, j0, iPoint[j]);
                Console.WriteLine("\t\t Tatto interpolante " + (j + 1).ToString());
                LinearRegression(dat);
                beta0i[j] = beta0;
                beta1i[j] = beta1;
                // The next segment starts at the previous break index, so a breakpoint column is
                // shared by both adjacent fits.
                j0 = iPoint[j];
            }
            double[,] date = cutData(data, j0, (data.GetLength(1) - 1));
            Console.WriteLine("\t\t Tatto interpolante " + (j + 1).ToString());
            LinearRegression(date);
            beta0i[j] = beta0;
            beta1i[j] = beta1;

            // Adesso cerco i breakpoint
            double[] xcoord = new double[iPoint.Length];
            double[] zcoord = new double[iPoint.Length];

            Console.WriteLine("\t\t Punti di Breakpoint");
            for (j = 0; j < iPoint.Length; j++) {
                // A breakpoint is where two adjacent lines meet: x = (q2 - q1)/(m1 - m2). Parallel
                // segments divide by zero.
                xcoord[j] = (beta0i[j + 1] - beta0i[j]) / (beta1i[j] - beta1i[j + 1]);
                Console.WriteLine("Breakpoint  X" + (j + 1).ToString() + "= " + xcoord[j].ToString());
                zcoord[j] = beta1i[j] * xcoord[j] + beta0i[j];
                Console.WriteLine("Breakpoint  Y" + (j + 1).ToString() + "= " + zcoord[j].ToString());
            }
        }





        #endregion
    }
}
