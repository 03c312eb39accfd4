''' <summary>
''' Groups named integer constants in one module, each name repeating its own value. All of them are
''' declared Short except the four six-digit codes, which are declared Integer.
''' </summary>
Friend Module StatusCodes
    ''' <summary>
    ''' Declared Integer because 100317 exceeds the Short maximum of 32767; the same applies to
    ''' Code100348, Code100301 and Code100309.
    ''' </summary>
    Public Const Code100317 As Integer = 100317
    ''' <summary>
    ''' Short constants widen implicitly when compared with Integer values, so callers can test one
    ''' value against both kinds of constant.
    ''' </summary>
    Public Const Code200 As Short = 200
    Public Const Code201 As Short = 201
    Public Const Code202 As Short = 202
    ''' <summary>
    ''' 2021 is within the Short range, so this constant keeps that type, as Code1000 does.
    ''' </summary>
    Public Const Code2021 As Short = 2021
    Public Const Code203 As Short = 203
    Public Const Code204 As Short = 204
    Public Const Code205 As Short = 205
    Public Const Code206 As Short = 206
    Public Const Code207 As Short = 207
    Public Const Code208 As Short = 208
    Public Const Code209 As Short = 209
    Public Const Code210 As Short = 210
    Public Const Code258 As Short = 258
    Public Const Code259 As Short = 259
    Public Const Code255 As Short = 255
    ''' <summary>
    ''' Code266 has the same value as Code266Alt further down, so a comparison against either
    ''' matches the same input and the two cannot be told apart.
    ''' </summary>
    Public Const Code266 As Short = 266
    Public Const Code669 As Short = 669
    Public Const Code100348 As Integer = 100348
    Public Const Code212 As Short = 212
    Public Const Code213 As Short = 213
    Public Const Code215 As Short = 215
    Public Const Code216 As Short = 216
    Public Const Code217 As Short = 217
    Public Const Code218 As Short = 218
    Public Const Code219 As Short = 219
    Public Const Code492 As Short = 492
    Public Const Code493 As Short = 493
    Public Const Code494 As Short = 494
    Public Const Code495 As Short = 495
    Public Const Code496 As Short = 496
    Public Const Code497 As Short = 497
    Public Const Code498 As Short = 498
    ''' <summary>
    ''' Declaration order carries no meaning: constants are used by name, so Code507 sitting among
    ''' the 490s changes nothing.
    ''' </summary>
    Public Const Code507 As Short = 507
    Public Const Code499 As Short = 499
    Public Const Code500 As Short = 500
    Public Const Code501 As Short = 501
    Public Const Code502 As Short = 502
    Public Const Code503 As Short = 503
    Public Const Code504 As Short = 504
    Public Const Code505 As Short = 505
    Public Const Code506 As Short = 506
    Public Const Code518 As Short = 518
    Public Const Code490 As Short = 490
    Public Const Code491 As Short = 491
    Public Const Code220 As Short = 220
    Public Const Code299 As Short = 299
    Public Const Code222 As Short = 222
    Public Const Code223 As Short = 223
    Public Const Code224 As Short = 224
    Public Const Code225 As Short = 225
    Public Const Code226 As Short = 226
    Public Const Code227 As Short = 227
    Public Const Code228 As Short = 228
    Public Const Code229 As Short = 229
    Public Const Code230 As Short = 230
    Public Const Code231 As Short = 231
    Public Const Code1000 As Short = 1000
    Public Const Code198 As Short = 198
    Public Const Code199 As Short = 199
    Public Const Code668 As Short = 668
    Public Const Code232 As Short = 232
    Public Const Code233 As Short = 233
    Public Const Code234 As Short = 234
    Public Const Code235 As Short = 235
    Public Const Code236 As Short = 236
    Public Const Code250 As Short = 250
    Public Const Code252 As Short = 252
    Public Const Code251 As Short = 251
    Public Const Code488 As Short = 488
    Public Const Code489 As Short = 489
    Public Const Code632 As Short = 632
    Public Const Code260 As Short = 260
    Public Const Code261 As Short = 261
    Public Const Code262 As Short = 262
    Public Const Code263 As Short = 263
    Public Const Code264 As Short = 264
    Public Const Code265 As Short = 265
    ''' <summary>
    ''' Equal to Code266, so any Select Case or lookup that uses both constants sees one value under
    ''' two names.
    ''' </summary>
    Public Const Code266Alt As Short = 266
    Public Const Code267 As Short = 267
    Public Const Code268 As Short = 268
    Public Const Code269 As Short = 269
    Public Const Code270 As Short = 270
    Public Const Code271 As Short = 271
    Public Const Code100301 As Integer = 100301
    Public Const Code100309 As Integer = 100309
    Public Const Code272 As Short = 272
    Public Const Code273 As Short = 273
    Public Const Code274 As Short = 274
    Public Const Code275 As Short = 275
    Public Const Code625 As Short = 625
    Public Const Code626 As Short = 626
    Public Const Code627 As Short = 627
    Public Const Code628 As Short = 628
    Public Const Code629 As Short = 629
    Public Const Code638 As Short = 638
End Module
