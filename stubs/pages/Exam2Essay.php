<!DOCTYPE html>
<!-- Stand-in page: what the item bank's Exam2Essay page posts to the program on load. -->
<html><head><title>Exam2Essay</title></head><body>
<h3>Essay exam: 3 questions, question 1</h3>
<form name="bufferForm"><input type="hidden" id="answerStr"><input type="hidden" id="answerLengthStr"><input type="hidden" id="newData"><input type="submit" name="submitB"><input type="button" name="updateB"></form>
<script>
chrome.webview.postMessage("Exam2Essay#3#0#setUp");
chrome.webview.postMessage("Exam2Essay#1\u001dH4sIAAAAAAAAAx2LMQ6DMAwAv+IXVEkoU//QAXX0YhIbokJAcYAB5e8tLKcb7k7MRSxS0njDr4N1rcPAIubiRGmwpmlOlCWV0k9/MSgpTih+pKxcDHzizApvPqBbZkqvWnGPfHxjCk/cvMWVcrg/dQY6pgBlZFhJlQYG6petQI47Z31cbf0BIIgtKJcAAAA=\u001dH4sIAAAAAAAAAx2MMQ6DMAwAv+IXVElop66dO1QdvZjEAashoDgFVYi/F1hOt9ytWGq0SFnlhJ86624OA8doDibKnTVNs2Icc61t2sVgzJIw+p6KcjXwloEVnrzAaxwo37cNZ+HlIzlc8estTlTC2akz8GD1RVqGflyAoMjMBbSnaX9IVZgpJf5djmj7A3B+peCgAAAA\u001dH4sIAAAAAAAAAx2LMQ7CMAwAv5InOClM/IEBMXoxiV0sUrdKQjtU+Tu0y+luuB1LE49kVU/EZfThGjCxCBzMZKOHYdhRZmvtlf8CKKYZJb6pVG7gnjpxdXfe3GOeyG6946q8fdTSBb/R40IlnV8N4I7qP2BI/qt5AAAA\u001d6\u001d0#0#displayEssay4");
</script>
</body></html>
