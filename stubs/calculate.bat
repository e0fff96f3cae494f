#!/bin/sh
# Stand-in for calculate.bat, the outside calculation program that CalculatorForm.ExecuteCalculation
# starts: calculate.bat -f -p N -d|-g|-r -o "folder" Tag=value... (A, B, C angles; a, b, c sides).
# From three values, at least one of them a side, it solves the triangle and writes folder/result.pdf
# listing A, B, C, a, b, c rounded to N decimals (each triangle that fits); else it prints one line to
# standard error, writes nothing and exits with 1. -f is accepted and changes nothing here.
exec awk -- '
function fail(message) { print message > "/dev/stderr"; exit 1 }
function asin(x) { return atan2(x, sqrt(1 - x * x)) }
function acos(x) { return atan2(sqrt(1 - x * x), x) }
function keep(   i) { count++; for (i = 1; i <= 3; i++) { resultA[count, i] = A[i]; resultS[count, i] = S[i] } }
function fromsides(   i, j, k) {
    for (i = 1; i <= 3; i++) {
        j = i % 3 + 1; k = j % 3 + 1
        if (S[i] >= S[j] + S[k]) fail("The sides break the triangle inequality.")
    }
    for (i = 1; i <= 3; i++) { j = i % 3 + 1; k = j % 3 + 1; A[i] = acos((S[j] ^ 2 + S[k] ^ 2 - S[i] ^ 2) / (2 * S[j] * S[k])) }
    keep()
}
function line(text) { content = content " (" text ") Tj T*" }
BEGIN {
    pi = atan2(0, -1); precision = 2; unit = pi / 180; unitname = "degrees"; names = "ABCabc"
    for (i = 1; i < ARGC; i++) {
        if (ARGV[i] == "-f") continue
        else if (ARGV[i] == "-p") precision = ARGV[++i]
        else if (ARGV[i] == "-d") { unit = pi / 180; unitname = "degrees" }
        else if (ARGV[i] == "-g") { unit = pi / 200; unitname = "gon" }
        else if (ARGV[i] == "-r") { unit = 1; unitname = "radians" }
        else if (ARGV[i] == "-o") folder = ARGV[++i]
        else if (ARGV[i] ~ /^[ABCabc]=/) {
            tag = substr(ARGV[i], 1, 1); value = substr(ARGV[i], 3); given++
            if (value !~ /^[0-9]*\.?[0-9]+([eE][-+]?[0-9]+)?$/ || value + 0 <= 0) fail("The value of " tag " is not a positive number: " value)
            k = index(names, tag)
            if (k <= 3) { A[k] = value * unit; angles++ } else { S[k - 3] = value + 0; sides++ }
        } else fail("Unknown argument: " ARGV[i])
    }
    if (given != 3) fail("Three values are needed, " given + 0 " given.")
    if (!sides) fail("At least one side is needed.")
    for (i = 1; i <= 3; i++) { if (i in A) sum += A[i]; else m = i }
    if (sum >= pi) fail("The angles leave no room for a triangle.")
    if (angles == 2) { # the third angle, then the sides by the law of sines
        A[m] = pi - sum
        for (i = 1; i <= 3; i++) if (i in S) k = i
        for (i = 1; i <= 3; i++) S[i] = S[k] * sin(A[i]) / sin(A[k])
        keep()
    } else if (sides == 3) fromsides()
    else { # two sides and an angle: m is the missing side, g the angle
        for (i = 1; i <= 3; i++) { if (!(i in S)) m = i; if (i in A) g = i }
        if (g == m) { # the angle between the sides: the law of cosines
            j = m % 3 + 1; k = j % 3 + 1
            S[m] = sqrt(S[j] ^ 2 + S[k] ^ 2 - 2 * S[j] * S[k] * cos(A[m]))
            fromsides()
        } else { # side-side-angle: the law of sines gives the angle o, which may fit twice
            o = 6 - m - g; x = S[o] * sin(A[g]) / S[g]
            if (x > 1 + 1e-12) fail("No triangle fits these values.")
            if (x > 1 - 1e-12) x = 1 # a right angle at o: one triangle
            first = asin(x)
            for (t = 1; t <= (x < 1 ? 2 : 1); t++) {
                A[o] = t == 1 ? first : pi - first
                if (A[g] + A[o] >= pi - 1e-12) continue
                A[m] = pi - A[g] - A[o]; S[m] = S[g] * sin(A[m]) / sin(A[g])
                keep()
            }
            if (!count) fail("No triangle fits these values.")
        }
    }
    format = "%." int(precision) "f"
    line("Triangle, angles in " unitname)
    for (t = 1; t <= count; t++) {
        if (count > 1) line("Triangle " t ":")
        for (i = 1; i <= 3; i++) line(substr(names, i, 1) " = " sprintf(format, resultA[t, i] / unit))
        for (i = 1; i <= 3; i++) line(substr(names, i + 3, 1) " = " sprintf(format, resultS[t, i]))
    }
    content = "BT /F1 14 Tf 18 TL 72 770 Td" content " ET"
    object[1] = "<< /Type /Catalog /Pages 2 0 R >>"
    object[2] = "<< /Type /Pages /Kids [3 0 R] /Count 1 >>"
    object[3] = "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>"
    object[4] = "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"
    object[5] = "<< /Length " length(content) " >>\nstream\n" content "\nendstream"
    pdf = "%PDF-1.4\n"
    for (i = 1; i <= 5; i++) { offset[i] = length(pdf); pdf = pdf i " 0 obj\n" object[i] "\nendobj\n" }
    xref = length(pdf); pdf = pdf "xref\n0 6\n0000000000 65535 f \n"
    for (i = 1; i <= 5; i++) pdf = pdf sprintf("%010d 00000 n \n", offset[i])
    printf "%s", pdf "trailer\n<< /Size 6 /Root 1 0 R >>\nstartxref\n" xref "\n%%EOF\n" > (folder "/result.pdf")
}' "$@"
