' Computes one-sided discrete Fourier spectra of real samples and rebuilds samples from them. The
' fourier overloads return one row per harmonic, 0 through N/2 or through Ngarm, holding the
' cosine coefficient, sine coefficient, amplitude, phase in degrees and squared amplitude.
' fourierCross combines two such tables harmonic by harmonic, while IFT and IFT_AB turn those
' columns back into samples. The C-suffixed pair uses a time index centred on zero, and the
' Complex functions form the same sums with System.Numerics exponentials. An inverse given N_c + 1
' harmonics produces 2·N_c samples.
Imports System.Numerics

Module Spectr

    'Переменные, которые возвращают пользователю
    'R - действительная  часть
    'F - мнимая часть 

    ' A = R * cos(...)
    ' B = F * sin(...)

    'Дискретное Преобразование Фурье
    Public Function fourier(ByVal s() As Double) As Double(,)
        Dim sample, i, fn As Integer

        Dim N = s.GetLength(0)
        ' N / 2 is a Double converted to an Integer bound; an even N such as 8 gives harmonics 0
        ' through 4, five rows.
        Dim SpR(N / 2) As Double
        Dim SpF(N / 2) As Double
        Dim S1(N / 2, 4) As Double
        For fn = 0 To N / 2 Step 1
            Dim SumR = 0.0
            Dim SumF = 0.0
            For sample = 0 To N - 1 Step 1
                ' The sample at index sample is placed at time sample + 1, so phases are measured from
                ' one step before the first sample. IFT and IFT_AB also start their time index at 1.
                i = 1 + sample
                SumR += s(sample) * Math.Cos(2 * Math.PI * fn * i / N)
                SumF += s(sample) * Math.Sin(2 * Math.PI * fn * i / N)
            Next

            ' Dividing by N makes a constant c give SpR(0) = c. A cosine of amplitude a at a
            ' harmonic between 1 and N/2 − 1 gives SpR = a/2, which IFT doubles back.
            SpR(fn) = SumR / N
            SpF(fn) = SumF / N
            'Кос. и синус
            S1(fn, 0) = SpR(fn)
            S1(fn, 1) = SpF(fn)

            'Амп. и фаза
            S1(fn, 2) = Math.Sqrt(SpR(fn) ^ 2 + SpF(fn) ^ 2)
            ' Atan2 keeps the quadrant, so the phase runs from -180 to 180 degrees and R·cos(θ + φ)
            ' gives back SpR·cos θ + SpF·sin θ; a zero harmonic has phase 0.
            S1(fn, 3) = Math.Atan2(-SpF(fn), SpR(fn)) * 180 / Math.PI

            'Энергия
            S1(fn, 4) = S1(fn, 2) ^ 2
        Next

        Return S1
    End Function
    ''' <summary>
    ''' Same columns as fourier(s), but for harmonics 0 through Ngarm, giving Ngarm + 1 rows
    ''' whatever N is. A harmonic fn above N/2 repeats harmonic N − fn, with equal cosine sums and
    ''' negated sine sums.
    ''' </summary>
    Public Function fourier(ByVal s() As Double, Ngarm As Integer) As Double(,)
        Dim sample, i, fn As Integer

        Dim N = s.GetLength(0)
        Dim SpR(Ngarm) As Double
        Dim SpF(Ngarm) As Double
        Dim S1(Ngarm, 4) As Double
        For fn = 0 To Ngarm Step 1
            Dim SumR = 0.0
            Dim SumF = 0.0
            For sample = 0 To N - 1 Step 1
                i = 1 + sample
                SumR += s(sample) * Math.Cos(2 * Math.PI * fn * i / N)
                SumF += s(sample) * Math.Sin(2 * Math.PI * fn * i / N)
            Next

            SpR(fn) = SumR / N
            SpF(fn) = SumF / N
            'Кос. и синус
            S1(fn, 0) = SpR(fn)
            S1(fn, 1) = SpF(fn)

            'Амп. и фаза
            S1(fn, 2) = Math.Sqrt(SpR(fn) ^ 2 + SpF(fn) ^ 2)
            S1(fn, 3) = Math.Atan2(-SpF(fn), SpR(fn)) * 180 / Math.PI

            'Энергия
            S1(fn, 4) = S1(fn, 2) ^ 2
        Next

        Return S1
    End Function
    'Комплексная форма
    'Дискретное Преобразование Фурье
    Public Function fourierC(ByVal s() As Double) As Double(,)
        Dim sample, i, fn As Integer

        Dim N = s.GetLength(0)
        Dim SpR(N / 2) As Double
        Dim SpF(N / 2) As Double
        Dim S1(N / 2, 4) As Double
        For fn = 0 To N / 2 Step 1
            Dim SumR = 0.0
            Dim SumF = 0.0
            ' The time index runs upward from −N/2, so for N = 8 it covers −4 to 3 and phases are
            ' measured from the middle of the record.
            i = -N / 2
            For sample = 0 To N - 1 Step 1
                SumR += s(sample) * Math.Cos(2 * Math.PI * fn * i / N)
                SumF += s(sample) * Math.Sin(2 * Math.PI * fn * i / N)

                i=i+1
            Next

            SpR(fn) = SumR / N
            SpF(fn) = SumF / N
            'Кос. и синус
            S1(fn, 0) = SpR(fn)
            S1(fn, 1) = SpF(fn)

            'Амп. и фаза
            S1(fn, 2) = Math.Sqrt(SpR(fn) ^ 2 + SpF(fn) ^ 2)
            S1(fn, 3) = Math.Atan2(-SpF(fn), SpR(fn)) * 180 / Math.PI

            'Энергия
            S1(fn, 4) = S1(fn, 2) ^ 2
        Next

        Return S1
    End Function

    'Дискретная Кросс корелляция
    Public Function fourierCross(ByVal Arr1() As Double, ByVal Arr2() As Double) As Double(,)
        Dim harm As Integer
        Dim S_1(,) As Double
        Dim S_2(,) As Double
        S_1 = fourier(Arr1)
        S_2 = fourier(Arr2)

        Dim Rn, in_n As Double
        ' Rows follow Arr1's spectrum, so Arr2 must yield at least as many harmonics or S_2 is
        ' indexed past its end.
        Dim S_c(S_1.GetLength(0) - 1, 2) As Double
        For harm = 0 To S_1.GetLength(0) - 1 Step 1
            ' By Lagrange's identity, Rn² + in_n² equals the product of the two squared
            ' amplitudes, so column 0 below is the product of the two amplitudes.
            Rn = S_1(harm, 0) * S_2(harm, 0) + S_1(harm, 1) * S_2(harm, 1)
            in_n = S_1(harm, 0) * S_2(harm, 1) - S_2(harm, 0) * S_1(harm, 1)

            'Корелляционные круги 
            S_c(harm, 0) = Math.Sqrt(Rn ^ 2 + in_n ^ 2)
            ' This angle stays in radians, unlike fourier's phase column, which is in degrees.
            S_c(harm, 1) = Math.Atan2(-in_n, Rn)
            'Функция когерентности
            S_c(harm, 2) = S_c(harm, 0) / Math.Sqrt(S_1(harm, 4) * S_2(harm, 4))
        Next
        Return S_c
    End Function
    Public Function fourierCross(ByVal Arr1() As Double, ByVal Arr2() As Double, ByVal Ngarm As Integer) As Double(,)
        Dim harm As Integer
        Dim S_1(,) As Double
        Dim S_2(,) As Double
        ' Both spectra stop at Ngarm, so Arr1 and Arr2 may differ in length.
        S_1 = fourier(Arr1, Ngarm)
        S_2 = fourier(Arr2, Ngarm)

        Dim Rn, in_n As Double
        Dim S_c(Ngarm, 2) As Double
        For harm = 0 To Ngarm Step 1
            Rn = S_1(harm, 0) * S_2(harm, 0) + S_1(harm, 1) * S_2(harm, 1)
            in_n = S_1(harm, 0) * S_2(harm, 1) - S_2(harm, 0) * S_1(harm, 1)

            'Корелляционные круги 
            S_c(harm, 0) = Math.Sqrt(Rn ^ 2 + in_n ^ 2)
            S_c(harm, 1) = Math.Atan2(-in_n, Rn)
            'Функция когерентности
            S_c(harm, 2) = S_c(harm, 0) / Math.Sqrt(S_1(harm, 4) * S_2(harm, 4))
        Next
        Return S_c
    End Function

    'Обратное дискретное Преобразование Фурье
    Public Function IFT(ByVal R() As Double, ByVal F() As Double) As Double()
        Dim t As Integer
        Dim harm As Integer
        Dim n, k As Integer

        ' R and F are amplitudes and phases in degrees, as in fourier's columns 2 and 3; 5
        ' harmonics give N_c = 4 and k = 8 samples.
        Dim N_c As Integer = R.GetLength(0) - 1
        k = N_c * 2
        Dim S_Id(k - 1) As Double

        ' t starts at 1, the same time index fourier uses, so rebuilt samples line up with the
        ' ones it read.
        t = 1
        For n = 0 To k - 1 Step 1
            Dim Summ = 0.0
            For harm = 1 To N_c - 1 Step 1
                ' Harmonics 1 to N_c − 1 count twice because the one-sided spectrum holds half of
                ' each; harmonics 0 and N_c count once.
                Summ += R(harm) * Math.Cos(2 * Math.PI * harm * (t) / k + F(harm) * Math.PI / 180)
            Next

            ' Each sample is rounded to two decimals. The phases of harmonics 0 and N_c give their
            ' signs.
            S_Id(n) = Math.Round(R(0) * Math.Cos(F(0) * Math.PI / 180) + 2 * Summ + R(N_c) * Math.Cos(2 * Math.PI * N_c * (t) / k + F(N_c) * Math.PI / 180), 2)
            t = t + 1
        Next
        Return S_Id
    End Function

    'Комплексная форма
    'Обратное дискретное Преобразование Фурье
    Public Function IFT_C(ByVal R() As Double, ByVal F() As Double) As Double()
        Dim t As Integer
        Dim harm As Integer
        Dim n, k As Integer

        Dim N_c As Integer = R.GetLength(0) - 1
        k = N_c * 2
        Dim S_Id(k - 1) As Double

        ' k is even, so t runs exactly from −N_c to N_c − 1, the centred index fourierC uses.
        t = -k / 2
        For n = 0 To k - 1 Step 1
            Dim Summ = 0.0
            For harm = 1 To N_c - 1 Step 1
                Summ += R(harm) * Math.Cos(2 * Math.PI * harm * (t) / k + F(harm) * Math.PI / 180)
            Next

            S_Id(n) = Math.Round(R(0) * Math.Cos(F(0) * Math.PI / 180) + 2 * Summ + R(N_c) * Math.Cos(2 * Math.PI * N_c * (t) / k + F(N_c) * Math.PI / 180), 2)
            t = t + 1
        Next
        Return S_Id
    End Function
    ''' <summary>
    ''' Rebuilds samples from cosine and sine coefficients, fourier's columns 0 and 1, with t
    ''' starting at 1 as in IFT and with no rounding. B(0) and B(N_c) are never read, since sin is
    ''' zero at harmonic 0 and sin(π·t) is zero for integer t.
    ''' </summary>
    Public Function IFT_AB(ByVal A() As Double, ByVal B() As Double) As Double()
        Dim t As Integer
        Dim harm As Integer
        Dim n, k As Integer

        Dim N_c As Integer = A.GetLength(0) - 1
        k = N_c * 2
        Dim S_Id(k - 1) As Double

        t = 1
        For n = 0 To k - 1 Step 1
            Dim SummA = 0.0, SummB = 0.0
            For harm = 1 To N_c - 1 Step 1
                SummA += A(harm) * Math.Cos(2 * Math.PI * harm * t / k)
                SummB += B(harm) * Math.Sin(2 * Math.PI * harm * t / k)
            Next

            S_Id(n) = A(0) + 2 * (SummA + SummB) + A(N_c) * Math.Cos(2 * Math.PI * N_c * t / k)
            t += 1
        Next

        Return S_Id
    End Function

    'комплексная
    Public Function DFT_Comp(ByVal s() As Double) As Numerics.Complex()
        Dim sample, i, fN As Integer
        Dim S_N, Iip, ieC As Numerics.Complex

        Dim N = s.GetLength(0)
        Dim Sp(N / 2) As Numerics.Complex

        ' ieC is −2πi, so the sum uses exp(−2πi·fN·(sample+1)/N). After dividing by N, the real
        ' part equals fourier's cosine column and the imaginary part equals its sine column
        ' negated.
        ieC = New Complex(0, -2 * Math.PI)
        For fN = 0 To N / 2 Step 1
            S_N = New Complex(0, 0)
            For sample = 0 To N - 1 Step 1
                i = 1 + sample

                S_N = ieC * i * fN / N
                Iip = s(sample)

                ' Sp starts as default Complex zeros, so += accumulates from zero.
                Sp(fN) += Iip * Numerics.Complex.Exp(S_N)
            Next

            Sp(fN) = Sp(fN) / N
        Next

        Return Sp
    End Function
    Public Function DFT_Comp2(ByVal s() As Double) As Double(,)
        Dim sample, i, fN As Integer
        Dim S_N, Iip, ieC As Numerics.Complex

        Dim N = s.GetLength(0)
        Dim Sp(N / 2) As Numerics.Complex
        Dim S1(N / 2, 1) As Double

        ieC = New Complex(0, -2 * Math.PI)
        For fN = 0 To N / 2 Step 1
            S_N = New Complex(0, 0)
            For sample = 0 To N - 1 Step 1
                i = 1 + sample

                S_N = ieC * i * fN / N
                Iip = s(sample)

                Sp(fN) += Iip * Numerics.Complex.Exp(S_N)
            Next

            Sp(fN) = Sp(fN) / N
        Next

        For fN = 0 To N / 2 Step 1
            S1(fN, 0) = Sp(fN).Real
            S1(fN, 1) = Sp(fN).Imaginary
        Next

        Return S1
    End Function

    ''' <summary>
    ''' Only harmonics 0 through N/2 are kept, so for complex input the frequencies N/2 + 1 to N − 1
    ''' are not computed.
    ''' </summary>
    Public Function DFT_Comp(ByVal s() As Numerics.Complex) As Numerics.Complex()
        Dim sample, i, fN As Integer
        Dim S_N, Iip, ieC As Complex

        Dim N = s.GetLength(0)
        Dim Sp(N / 2) As Numerics.Complex

        ieC = New Complex(0, -2 * Math.PI)
        For fN = 0 To N / 2 Step 1
            S_N = New Complex(0, 0)
            For sample = 0 To N - 1 Step 1
                i = 1 + sample

                S_N = ieC * i * fN / N
                Iip = s(sample)
                Sp(fN) += Iip * Numerics.Complex.Exp(S_N)
            Next

            Sp(fN) = Sp(fN) / N
        Next

        Return Sp
    End Function
    ''' <summary>
    ''' The exponent has the opposite sign to DFT_Comp and the same time offset of one. Each of the
    ''' N_c + 1 harmonics is added once with no scaling, so 5 values give 8 samples.
    ''' </summary>
    Public Function IDFT_Comp(ByVal Sp() As Numerics.Complex) As Numerics.Complex()
        Dim harm, fN As Integer
        Dim S_N, ieC As Complex

        Dim N_c As Integer = Sp.GetLength(0) - 1
        Dim N = N_c * 2
        Dim SI(N - 1) As Numerics.Complex

        ieC = New Complex(0, 2 * Math.PI)
        For fN = 0 To N - 1 Step 1
            S_N = New Complex(0, 0)
            For harm = 0 To N_c Step 1
                S_N = ieC * harm * (fN + 1) / N
                SI(fN) += Sp(harm) * Numerics.Complex.Exp(S_N)
            Next
        Next

        Return SI
    End Function
End Module
