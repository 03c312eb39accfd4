''' <summary>
''' Fills four module-level two-column Single tables with fixed values when CaricaFusi is called.
''' Until that call the fuso arrays are Nothing, and each call uses ReDim, which replaces them with
''' fresh arrays, so callers must run it before reading them. The tables differ in size: 12, 10, 13
''' and 11 rows, with upper bounds 11, 9, 12 and 10. Code that loops over them should use
''' GetUpperBound(0), not a shared count. Within each table both columns increase row by row. The
''' other arrays and the total declared here are not set by this code.
''' </summary>
Module Module_GRANULOMETRIE
    Public fuso_2_inf(,) As Single
    Public fuso_2_sup(,) As Single
    Public fuso_1_inf(,) As Single
    Public fuso_1_sup(,) As Single
    Public Aperture() As Single
    Public Pesi() As Single
    Public GranulometriePesoTotaleCampione As Single
    Public TrattenutoParziale() As Single
    Public TrattenutoCumulativo() As Single
    Public PassanteCumulativo() As Single
    Public mat(,) As Single

    Public Sub CaricaFusi()
        ReDim fuso_2_inf(11, 1)
        fuso_2_inf(0, 0) = 0.0021 : fuso_2_inf(0, 1) = 2.1352
        fuso_2_inf(1, 0) = 0.0032 : fuso_2_inf(1, 1) = 9.9644
        fuso_2_inf(2, 0) = 0.0046 : fuso_2_inf(2, 1) = 19.9288
        fuso_2_inf(3, 0) = 0.0059 : fuso_2_inf(3, 1) = 29.5374
        fuso_2_inf(4, 0) = 0.0077 : fuso_2_inf(4, 1) = 39.8577
        fuso_2_inf(5, 0) = 0.0104 : fuso_2_inf(5, 1) = 49.8221
        fuso_2_inf(6, 0) = 0.0147 : fuso_2_inf(6, 1) = 60.1424
        fuso_2_inf(7, 0) = 0.0207 : fuso_2_inf(7, 1) = 70.1068
        fuso_2_inf(8, 0) = 0.0285 : fuso_2_inf(8, 1) = 80.0712
        fuso_2_inf(9, 0) = 0.0322 : fuso_2_inf(9, 1) = 83.6299
        fuso_2_inf(10, 0) = 0.0476 : fuso_2_inf(10, 1) = 92.5267
        fuso_2_inf(11, 0) = 0.076 : fuso_2_inf(11, 1) = 97.8648

        ReDim fuso_2_sup(9, 1)
        fuso_2_sup(0, 0) = 0.6588 : fuso_2_sup(0, 1) = 2.1352
        fuso_2_sup(1, 0) = 1 : fuso_2_sup(1, 1) = 9.9644
        fuso_2_sup(2, 0) = 1.4101 : fuso_2_sup(2, 1) = 20.2847
        fuso_2_sup(3, 0) = 1.8472 : fuso_2_sup(3, 1) = 29.8932
        fuso_2_sup(4, 0) = 1.9884 : fuso_2_sup(4, 1) = 33.452
        fuso_2_sup(5, 0) = 3.4123 : fuso_2_sup(5, 1) = 50.5338
        fuso_2_sup(6, 0) = 6.46 : fuso_2_sup(6, 1) = 70.1068
        fuso_2_sup(7, 0) = 9.5678 : fuso_2_sup(7, 1) = 82.9182
        fuso_2_sup(8, 0) = 14.8836 : fuso_2_sup(8, 1) = 92.5267
        fuso_2_sup(9, 0) = 23.7283 : fuso_2_sup(9, 1) = 97.5089

        ReDim fuso_1_inf(12, 1)
        fuso_1_inf(0, 0) = 0.0104 : fuso_1_inf(0, 1) = 2.4911
        fuso_1_inf(1, 0) = 0.0118 : fuso_1_inf(1, 1) = 6.4057
        fuso_1_inf(2, 0) = 0.0127 : fuso_1_inf(2, 1) = 9.9644
        fuso_1_inf(3, 0) = 0.0147 : fuso_1_inf(3, 1) = 20.2847
        fuso_1_inf(4, 0) = 0.0162 : fuso_1_inf(4, 1) = 30.2491
        fuso_1_inf(5, 0) = 0.0192 : fuso_1_inf(5, 1) = 39.8577
        fuso_1_inf(6, 0) = 0.0223 : fuso_1_inf(6, 1) = 50.1779
        fuso_1_inf(7, 0) = 0.0264 : fuso_1_inf(7, 1) = 60.1424
        fuso_1_inf(8, 0) = 0.0322 : fuso_1_inf(8, 1) = 70.1068
        fuso_1_inf(9, 0) = 0.0364 : fuso_1_inf(9, 1) = 80.4271
        fuso_1_inf(10, 0) = 0.0432 : fuso_1_inf(10, 1) = 87.9004
        fuso_1_inf(11, 0) = 0.0465 : fuso_1_inf(11, 1) = 92.5267
        fuso_1_inf(12, 0) = 0.0609 : fuso_1_inf(12, 1) = 97.8648

        ReDim fuso_1_sup(10, 1)
        fuso_1_sup(0, 0) = 0.863 : fuso_1_sup(0, 1) = 1.7794
        fuso_1_sup(1, 0) = 1.0249 : fuso_1_sup(1, 1) = 5.694
        fuso_1_sup(2, 0) = 1.0764 : fuso_1_sup(2, 1) = 9.9644
        fuso_1_sup(3, 0) = 1.4452 : fuso_1_sup(3, 1) = 29.8932
        fuso_1_sup(4, 0) = 1.5943 : fuso_1_sup(4, 1) = 40.5694
        fuso_1_sup(5, 0) = 1.8932 : fuso_1_sup(5, 1) = 50.1779
        fuso_1_sup(6, 0) = 2.1936 : fuso_1_sup(6, 1) = 60.4982
        fuso_1_sup(7, 0) = 3.0932 : fuso_1_sup(7, 1) = 79.7153
        fuso_1_sup(8, 0) = 3.7644 : fuso_1_sup(8, 1) = 90.3915
        fuso_1_sup(9, 0) = 4.0521 : fuso_1_sup(9, 1) = 92.5267
        fuso_1_sup(10, 0) = 4.9313 : fuso_1_sup(10, 1) = 97.5089

    End Sub
End Module
