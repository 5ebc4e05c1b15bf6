' Returns, as one string, the source of the script.aculo.us loader script, ready to be written
' into a page or a .js file. The text is built line by line: a license header in JavaScript
' comments, then a Scriptaculous object with require and load functions, then a closing call to
' load. Because that call comes last, running the returned script checks for Prototype and pulls
' in the library files straight away.
Partial Public Class ClsLightboxString

    ''' <summary>
    ''' script.aculo.us
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function StrMakeScriptaculous() As String
        ' The result is built by appending to the function's own return variable. Every appended
        ' piece ends in vbCrLf, which matters because each JavaScript // comment would otherwise
        ' swallow the code that follows it on the same line.
        StrMakeScriptaculous = ""          '文字列ブランク

        StrMakeScriptaculous += "// script.aculo.us scriptaculous.js v1.8.1, Thu Jan 03 22:07:12 -0500 2008" + vbCrLf
        StrMakeScriptaculous += "" + vbCrLf
        StrMakeScriptaculous += "// Copyright (c) 2005-2007 Thomas Fuchs (http://script.aculo.us, http://mir.aculo.us)" + vbCrLf
        StrMakeScriptaculous += "// " + vbCrLf
        StrMakeScriptaculous += "// Permission is hereby granted, free of charge, to any person obtaining" + vbCrLf
        StrMakeScriptaculous += "// a copy of this software and associated documentation files (the" + vbCrLf
        StrMakeScriptaculous += "// ""Software""), to deal in the Software without restriction, including" + vbCrLf
        StrMakeScriptaculous += "// without limitation the rights to use, copy, modify, merge, publish," + vbCrLf
        StrMakeScriptaculous += "// distribute, sublicense, and/or sell copies of the Software, and to" + vbCrLf
        StrMakeScriptaculous += "// permit persons to whom the Software is furnished to do so, subject to" + vbCrLf
        StrMakeScriptaculous += "// the following conditions:" + vbCrLf
        StrMakeScriptaculous += "// " + vbCrLf
        StrMakeScriptaculous += "// The above copyright notice and this permission notice shall be" + vbCrLf
        StrMakeScriptaculous += "// included in all copies or substantial portions of the Software." + vbCrLf
        StrMakeScriptaculous += "//" + vbCrLf
        StrMakeScriptaculous += "// THE SOFTWARE IS PROVIDED ""AS IS"", WITHOUT WARRANTY OF ANY KIND," + vbCrLf
        StrMakeScriptaculous += "// EXPRESS OR IMPLIED, INCLUDING BUT NOT LIMITED TO THE WARRANTIES OF" + vbCrLf
        StrMakeScriptaculous += "// MERCHANTABILITY, FITNESS FOR A PARTICULAR PURPOSE AND" + vbCrLf
        StrMakeScriptaculous += "// NONINFRINGEMENT. IN NO EVENT SHALL THE AUTHORS OR COPYRIGHT HOLDERS BE" + vbCrLf
        StrMakeScriptaculous += "// LIABLE FOR ANY CLAIM, DAMAGES OR OTHER LIABILITY, WHETHER IN AN ACTION" + vbCrLf
        StrMakeScriptaculous += "// OF CONTRACT, TORT OR OTHERWISE, ARISING FROM, OUT OF OR IN CONNECTION" + vbCrLf
        StrMakeScriptaculous += "// WITH THE SOFTWARE OR THE USE OR OTHER DEALINGS IN THE SOFTWARE." + vbCrLf
        StrMakeScriptaculous += "//" + vbCrLf
        StrMakeScriptaculous += "// For details, see the script.aculo.us web site: http://script.aculo.us/" + vbCrLf
        StrMakeScriptaculous += "" + vbCrLf
        StrMakeScriptaculous += "var Scriptaculous = {" + vbCrLf
        StrMakeScriptaculous += "  Version: '1.8.1'," + vbCrLf
        StrMakeScriptaculous += "  require: function(libraryName) {" + vbCrLf
        StrMakeScriptaculous += "    // inserting via DOM fails in Safari 2.0, so brute force approach" + vbCrLf
        ' require adds a script tag with document.write, so it only works while the page is still
        ' being parsed. The backslash in <\/script> keeps the emitted tag from closing a
        ' surrounding inline script block.
        StrMakeScriptaculous += "    document.write('<script type=""text/javascript"" src=""'+libraryName+'""><\/script>');" + vbCrLf
        StrMakeScriptaculous += "  }," + vbCrLf
        StrMakeScriptaculous += "  REQUIRED_PROTOTYPE: '1.6.0'," + vbCrLf
        StrMakeScriptaculous += "  load: function() {" + vbCrLf
        StrMakeScriptaculous += "    function convertVersionString(versionString){" + vbCrLf
        StrMakeScriptaculous += "      var r = versionString.split('.');" + vbCrLf
        ' convertVersionString turns a three-part version into one number: '1.6.0' gives 1*100000
        ' + 6*1000 + 0 = 106000. A Prototype version of '1.5.1' gives 105001, which is lower and
        ' so triggers the throw below.
        StrMakeScriptaculous += "      return parseInt(r[0])*100000 + parseInt(r[1])*1000 + parseInt(r[2]);" + vbCrLf
        StrMakeScriptaculous += "    }" + vbCrLf
        StrMakeScriptaculous += " " + vbCrLf
        StrMakeScriptaculous += "    if((typeof Prototype=='undefined') || " + vbCrLf
        StrMakeScriptaculous += "       (typeof Element == 'undefined') || " + vbCrLf
        StrMakeScriptaculous += "       (typeof Element.Methods=='undefined') ||" + vbCrLf
        StrMakeScriptaculous += "       (convertVersionString(Prototype.Version) < " + vbCrLf
        StrMakeScriptaculous += "        convertVersionString(Scriptaculous.REQUIRED_PROTOTYPE)))" + vbCrLf
        StrMakeScriptaculous += "       throw(""script.aculo.us requires the Prototype JavaScript framework >= "" +" + vbCrLf
        StrMakeScriptaculous += "        Scriptaculous.REQUIRED_PROTOTYPE);" + vbCrLf
        StrMakeScriptaculous += "    " + vbCrLf
        ' Only script tags whose src ends in scriptaculous.js, with or without a query string, are
        ' handled. The folder part of that src becomes the prefix for every file loaded.
        StrMakeScriptaculous += "    $A(document.getElementsByTagName(""script"")).findAll( function(s) {" + vbCrLf
        StrMakeScriptaculous += "      return (s.src && s.src.match(/scriptaculous\.js(\?.*)?$/))" + vbCrLf
        StrMakeScriptaculous += "    }).each( function(s) {" + vbCrLf
        StrMakeScriptaculous += "      var path = s.src.replace(/scriptaculous\.js(\?.*)?$/,'');" + vbCrLf
        StrMakeScriptaculous += "      var includes = s.src.match(/\?.*load=([a-z,]*)/);" + vbCrLf
        ' Example: src 'js/scriptaculous.js?load=effects,builder' gives path 'js/' and writes tags
        ' for js/effects.js and js/builder.js. Without load=, all six default libraries are
        ' requested. The load= list only matches lowercase letters and commas.
        StrMakeScriptaculous += "      (includes ? includes[1] : 'builder,effects,dragdrop,controls,slider,sound').split(',').each(" + vbCrLf
        StrMakeScriptaculous += "       function(include) { Scriptaculous.require(path+include+'.js') });" + vbCrLf
        StrMakeScriptaculous += "    });" + vbCrLf
        StrMakeScriptaculous += "  }" + vbCrLf
        StrMakeScriptaculous += "}" + vbCrLf
        StrMakeScriptaculous += "" + vbCrLf
        ' Runs the loader as soon as the emitted script executes, so the Prototype check and the
        ' document.write calls happen at that moment.
        StrMakeScriptaculous += "Scriptaculous.load();" + vbCrLf
    End Function

End Class
