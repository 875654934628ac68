' Accessors of the program's hidden strings, resources and flags (see README). Their table is not
' in the source: decoding none, each yields nothing (an empty string, False).

Friend Module HiddenText
    ''' <summary>
    ''' The number is ignored: every value, negative or beyond any range, gives the same empty
    ''' result, so no call here can throw or fail a lookup.
    ''' </summary>
    Friend Function Txt(ByVal n As Int32) As String
        Return ""
    End Function

    ''' <summary>
    ''' The key is not looked at, so a Nothing or unknown key gives the same result as any other.
    ''' </summary>
    Friend Function ClientConfig(ByVal key As String) As String
        Return ""
    End Function

    ''' <summary>
    ''' False for every n, so any branch that runs only when this is True is not entered.
    ''' </summary>
    Friend Function IsProtected(ByVal n As Integer) As Boolean
        Return False
    End Function
End Module

''' <summary>
''' Holds no state: every instance answers every number the same way, which makes the two shared
''' instances below interchangeable.
''' </summary>
Friend Class HiddenStrings
    ''' <summary>
    ''' Like Txt, n is ignored and the result never varies.
    ''' </summary>
    Friend Function GetString(ByVal n As Integer) As String
        Return ""
    End Function

    ''' <summary>
    ''' Never True, whatever n is.
    ''' </summary>
    Friend Function IsAvailable(ByVal n As Integer) As Boolean
        Return False
    End Function
End Class

Friend Class Resources2
    ''' <summary>
    ''' Created the first time Resources2 is touched, and a separate object from StringVault.Store.
    ''' </summary>
    Friend Shared ReadOnly StringTable As New HiddenStrings()
End Class

Friend Class StringVault
    ''' <summary>
    ''' Its own HiddenStrings, built on first use of StringVault.
    ''' </summary>
    Friend Shared ReadOnly Store As New HiddenStrings()
End Class

Namespace LcYeWPiZ2baoVtBOCs
    Friend Class KrjHbdQwTlOsCM1MlR
        ''' <summary>
        ''' Ignores n and returns the empty string for each value.
        ''' </summary>
        Friend Shared Function NTylDkLC3M(ByVal n As Integer) As String
            Return ""
        End Function

        ''' <summary>
        ''' Ignores n and returns False for each value.
        ''' </summary>
        Friend Shared Function sR3lLffFly(ByVal n As Integer) As Boolean
            Return False
        End Function
    End Class
End Namespace

Namespace My
    Friend Module MyStrings
        ''' <summary>
        ''' Compile-time String constants whose type follows from the literal. Their values are
        ''' copied into every expression that uses them, so a change takes effect only once the code
        ''' using them is rebuilt.
        ''' </summary>
        Friend Const L_31 = "", L_52 = "", L_53 = "", L_54 = "", L_55 = "", L_56 = "", L_57 = "", L_58 = "", L_59 = "", L_60 = ""
        Friend Const L_61 = "", L_62 = "", L_63 = "", L_64 = "", L_65 = "", L_66 = "", L_67 = "", L_68 = "", L_69 = "", L_70 = ""
        Friend Const L_71 = "", L_72 = "", L_73 = "", L_74 = "", L_75 = "", L_76 = "", L_77 = "", L_78 = "", L_79 = "", L_80 = ""
        Friend Const L_81 = "", L_82 = "", L_83 = "", L_84 = "", L_85 = "", L_86 = "", L_87 = "", L_88 = "", L_89 = "", L_90 = ""
        Friend Const L_91 = "", L_92 = "", L_93 = "", L_94 = "", L_95 = "", L_96 = "", L_97 = "", L_98 = "", L_99 = "", L_100 = ""
        Friend Const L_101 = "", L_102 = "", L_103 = "", L_104 = "", L_105 = "", L_106 = "", L_107 = "", L_108 = "", L_109 = "", L_110 = ""
        Friend Const L_111 = "", L_112 = "", L_113 = "", L_114 = "", L_115 = "", L_116 = "", L_117 = "", L_118 = "", L_119 = "", L_120 = ""
        Friend Const L_121 = "", L_122 = "", L_123 = "", L_124 = "", L_125 = "", L_126 = "", L_127 = "", L_128 = "", L_129 = "", L_130 = ""
        Friend Const L_131 = "", L_132 = "", L_133 = "", L_134 = "", L_135 = "", L_136 = "", L_137 = "", L_138 = "", L_139 = "", L_140 = ""
        Friend Const L_141 = "", L_142 = "", L_143 = "", L_144 = "", L_145 = "", L_146 = "", L_147 = "", L_148 = "", L_149 = "", L_150 = ""
        Friend Const L_151 = "", L_152 = "", L_153 = "", L_154 = "", L_155 = "", L_156 = "", L_157 = "", L_158 = "", L_159 = "", L_160 = ""
        Friend Const L_161 = "", L_162 = "", L_163 = "", L_164 = "", L_165 = "", L_166 = "", L_167 = "", L_168 = "", L_169 = "", L_170 = ""
        Friend Const L_171 = "", L_172 = "", L_173 = "", L_174 = "", L_175 = "", L_176 = "", L_177 = "", L_178 = "", L_179 = "", L_180 = ""
        Friend Const L_181 = "", L_182 = "", L_183 = "", L_184 = "", L_185 = "", L_186 = "", L_187 = "", L_188 = "", L_189 = "", L_190 = ""
        Friend Const L_191 = "", L_192 = "", L_193 = "", L_194 = "", L_195 = "", L_196 = "", L_197 = "", L_198 = "", L_199 = "", L_200 = ""
        Friend Const L_201 = "", L_202 = "", L_203 = "", L_204 = "", L_205 = "", L_206 = "", L_207 = "", L_208 = "", L_209 = "", L_210 = ""
        Friend Const L_211 = "", L_212 = "", L_213 = "", L_214 = "", L_215 = "", L_216 = "", L_217 = "", L_218 = "", L_219 = "", L_220 = ""
        Friend Const L_221 = "", L_222 = "", L_223 = "", L_224 = "", L_225 = "", L_226 = "", L_227 = "", L_228 = "", L_229 = "", L_230 = ""
        Friend Const L_231 = "", L_232 = "", L_233 = "", L_234 = "", L_235 = "", L_236 = "", L_237 = "", L_238 = "", L_239 = "", L_240 = ""
        Friend Const L_241 = "", L_242 = "", L_243 = "", L_244 = "", L_245 = "", L_246 = "", L_247 = "", L_248 = "", L_249 = "", L_250 = ""
        Friend Const L_251 = "", L_252 = "", L_253 = "", L_254 = "", L_255 = "", L_256 = "", L_257 = "", L_258 = "", L_259 = "", L_260 = ""
        Friend Const L_261 = "", L_262 = "", L_263 = "", L_264 = "", L_265 = "", L_266 = "", L_267 = "", L_268 = "", L_269 = "", L_270 = ""
        Friend Const L_271 = "", L_272 = "", L_273 = "", L_274 = "", L_275 = "", L_276 = "", L_277 = "", L_278 = "", L_279 = "", L_280 = ""
        ''' <summary>
        ''' The series ends at L_287; the names run L_31 and then from L_52 upward.
        ''' </summary>
        Friend Const L_281 = "", L_282 = "", L_283 = "", L_284 = "", L_285 = "", L_286 = "", L_287 = ""
    End Module
End Namespace
