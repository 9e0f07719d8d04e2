<!DOCTYPE html>
<!-- Stand-in page: what the item bank's inputScenario page posts to the program on load. -->
<html><head><title>inputScenario</title></head><body>
<h3>Edit scenario 7</h3>
<form name="scenarioForm"><input type="hidden" id="compressedText"><input type="hidden" id="compressedBackInfo"><input type="hidden" id="plainText"><input type="hidden" id="plainBackInfo"><input type="submit" name="submitB"><input type="button" name="updateB"></form>
<script>
chrome.webview.postMessage("inputScenario#H4sIAAAAAAAAAx3LMQ6DMAxA0av4BFUS2qlTL9Ch6ujFJTZYBIOStAyIuxdYvt7yV8xVPJIVPdPOnQ+3gJFF3NFE1nnXNCvKZLV+0g6HYppQ2p5y4ergrSMXePICr2kku28b/pSXQS1e8dt6nCnH8yvBwQOE8sgZBua5gA9Q+l2gBgSinOLlGLY/EVrupZwAAAA=\u001dH4sIAAAAAAAAAx2LMQ6DMAwAv+IXVElop/6hQ9VuXkLiBKtgEHHKgPL3FpbTDXc7rposeil8IizZupvDSCmZg6OXbE3X7ZhmUe3HvxhMwiOmMPi1kBp48UQFHrTBc5683FvDL9P2YYlXrMHi4td4fsUZeBeKwAI6EIS5irJkqMJ6Obr2A+73+NGTAAAA\u001dScenario ID: 7\u001d#0#displayScenario");
</script>
</body></html>
